Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "15.8.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings
        
        Shared Sub New()
            defaultInstance = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
        End Sub
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Recent1() As String
            Get
                Return CType(Me("Recent1"),String)
            End Get
            Set
                Me("Recent1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Recent2() As String
            Get
                Return CType(Me("Recent2"),String)
            End Get
            Set
                Me("Recent2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Recent3() As String
            Get
                Return CType(Me("Recent3"),String)
            End Get
            Set
                Me("Recent3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Recent4() As String
            Get
                Return CType(Me("Recent4"),String)
            End Get
            Set
                Me("Recent4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Recent5() As String
            Get
                Return CType(Me("Recent5"),String)
            End Get
            Set
                Me("Recent5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Recent6() As String
            Get
                Return CType(Me("Recent6"),String)
            End Get
            Set
                Me("Recent6") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Proxy() As String
            Get
                Return CType(Me("Proxy"),String)
            End Get
            Set
                Me("Proxy") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Domain() As String
            Get
                Return CType(Me("Domain"),String)
            End Get
            Set
                Me("Domain") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property User() As String
            Get
                Return CType(Me("User"),String)
            End Get
            Set
                Me("User") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Password() As String
            Get
                Return CType(Me("Password"),String)
            End Get
            Set
                Me("Password") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property AutoIE() As Boolean
            Get
                Return CType(Me("AutoIE"),Boolean)
            End Get
            Set
                Me("AutoIE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property AutoDefault() As Boolean
            Get
                Return CType(Me("AutoDefault"),Boolean)
            End Get
            Set
                Me("AutoDefault") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Port() As String
            Get
                Return CType(Me("Port"),String)
            End Get
            Set
                Me("Port") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportDataSize() As String
            Get
                Return CType(Me("ExportDataSize"),String)
            End Get
            Set
                Me("ExportDataSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportNodeSize() As String
            Get
                Return CType(Me("ExportNodeSize"),String)
            End Get
            Set
                Me("ExportNodeSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportTextSize() As String
            Get
                Return CType(Me("ExportTextSize"),String)
            End Get
            Set
                Me("ExportTextSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportNodeCircleSize() As String
            Get
                Return CType(Me("ExportNodeCircleSize"),String)
            End Get
            Set
                Me("ExportNodeCircleSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportArrowSize() As String
            Get
                Return CType(Me("ExportArrowSize"),String)
            End Get
            Set
                Me("ExportArrowSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportWire() As Boolean
            Get
                Return CType(Me("ExportWire"),Boolean)
            End Get
            Set
                Me("ExportWire") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportSolid() As Boolean
            Get
                Return CType(Me("ExportSolid"),Boolean)
            End Get
            Set
                Me("ExportSolid") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportTextData() As Boolean
            Get
                Return CType(Me("ExportTextData"),Boolean)
            End Get
            Set
                Me("ExportTextData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportTextNode() As Boolean
            Get
                Return CType(Me("ExportTextNode"),Boolean)
            End Get
            Set
                Me("ExportTextNode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportTextAirway() As Boolean
            Get
                Return CType(Me("ExportTextAirway"),Boolean)
            End Get
            Set
                Me("ExportTextAirway") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportReference() As Boolean
            Get
                Return CType(Me("ExportReference"),Boolean)
            End Get
            Set
                Me("ExportReference") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportVisible() As Boolean
            Get
                Return CType(Me("ExportVisible"),Boolean)
            End Get
            Set
                Me("ExportVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportLineArrows() As Boolean
            Get
                Return CType(Me("ExportLineArrows"),Boolean)
            End Get
            Set
                Me("ExportLineArrows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Export3DArrows() As Boolean
            Get
                Return CType(Me("Export3DArrows"),Boolean)
            End Get
            Set
                Me("Export3DArrows") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ExportNodes() As Boolean
            Get
                Return CType(Me("ExportNodes"),Boolean)
            End Get
            Set
                Me("ExportNodes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property MustUpgrade() As Boolean
            Get
                Return CType(Me("MustUpgrade"),Boolean)
            End Get
            Set
                Me("MustUpgrade") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30000"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property MaxAirwayNo() As Integer
            Get
                Return CType(Me("MaxAirwayNo"),Integer)
            End Get
            Set
                Me("MaxAirwayNo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2000000"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property MaxRefNo() As Integer
            Get
                Return CType(Me("MaxRefNo"),Integer)
            End Get
            Set
                Me("MaxRefNo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1.2"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property DuctSize() As Single
            Get
                Return CType(Me("DuctSize"),Single)
            End Get
            Set
                Me("DuctSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property DuctLeakageR() As Single
            Get
                Return CType(Me("DuctLeakageR"),Single)
            End Get
            Set
                Me("DuctLeakageR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.003"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property DuctFrictionF() As Single
            Get
                Return CType(Me("DuctFrictionF"),Single)
            End Get
            Set
                Me("DuctFrictionF") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property DuctInterval() As Single
            Get
                Return CType(Me("DuctInterval"),Single)
            End Get
            Set
                Me("DuctInterval") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property DuctXOffset() As Single
            Get
                Return CType(Me("DuctXOffset"),Single)
            End Get
            Set
                Me("DuctXOffset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property DuctZOffset() As Single
            Get
                Return CType(Me("DuctZOffset"),Single)
            End Get
            Set
                Me("DuctZOffset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ConvertSearchEllipse() As Single
            Get
                Return CType(Me("ConvertSearchEllipse"),Single)
            End Get
            Set
                Me("ConvertSearchEllipse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property spreadSheetSettings() As String
            Get
                Return CType(Me("spreadSheetSettings"),String)
            End Get
            Set
                Me("spreadSheetSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public ReadOnly Property licenseFile() As String
            Get
                Return CType(Me("licenseFile"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property ConnectionString() As String
            Get
                Return CType(Me("ConnectionString"),String)
            End Get
            Set
                Me("ConnectionString") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(""),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property SensorString() As String
            Get
                Return CType(Me("SensorString"),String)
            End Get
            Set
                Me("SensorString") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("741, 360"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property PresetSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("PresetSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("PresetSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property Use3DMouse() As Boolean
            Get
                Return CType(Me("Use3DMouse"),Boolean)
            End Get
            Set
                Me("Use3DMouse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property HiddenFace() As Boolean
            Get
                Return CType(Me("HiddenFace"),Boolean)
            End Get
            Set
                Me("HiddenFace") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property AutoSave() As Single
            Get
                Return CType(Me("AutoSave"),Single)
            End Get
            Set
                Me("AutoSave") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True"),  _
         Global.System.Configuration.SettingsManageabilityAttribute(Global.System.Configuration.SettingsManageability.Roaming)>  _
        Public Property AutoSaveFlag() As Boolean
            Get
                Return CType(Me("AutoSaveFlag"),Boolean)
            End Get
            Set
                Me("AutoSaveFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("h:\blue.vsm /t h:\myFile3.txt /s1 /u /o h:\myFile3.vsm")>  _
        Public Property temp() As String
            Get
                Return CType(Me("temp"),String)
            End Get
            Set
                Me("temp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FanEditShowIndividual() As Boolean
            Get
                Return CType(Me("FanEditShowIndividual"),Boolean)
            End Get
            Set
                Me("FanEditShowIndividual") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MyLogger() As String
            Get
                Return CType(Me("MyLogger"),String)
            End Get
            Set
                Me("MyLogger") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://licensing.example/license/licensing.asmx")>  _
        Public ReadOnly Property VVentsim_LicenseService_Licensing() As String
            Get
                Return CType(Me("VVentsim_LicenseService_Licensing"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DrawGradient() As Single
            Get
                Return CType(Me("DrawGradient"),Single)
            End Get
            Set
                Me("DrawGradient") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DrawGradientEntry() As String
            Get
                Return CType(Me("DrawGradientEntry"),String)
            End Get
            Set
                Me("DrawGradientEntry") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75000")>  _
        Public Property MaxPressure() As Double
            Get
                Return CType(Me("MaxPressure"),Double)
            End Get
            Set
                Me("MaxPressure") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AutoLicense() As Boolean
            Get
                Return CType(Me("AutoLicense"),Boolean)
            End Get
            Set
                Me("AutoLicense") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property recirculatedAirwayLimit() As Integer
            Get
                Return CType(Me("recirculatedAirwayLimit"),Integer)
            End Get
            Set
                Me("recirculatedAirwayLimit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property SnapTolerance() As Single
            Get
                Return CType(Me("SnapTolerance"),Single)
            End Get
            Set
                Me("SnapTolerance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 10")>  _
        Public Property tempPos() As Global.System.Drawing.Point
            Get
                Return CType(Me("tempPos"),Global.System.Drawing.Point)
            End Get
            Set
                Me("tempPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property posCol() As Global.System.Drawing.Point
            Get
                Return CType(Me("posCol"),Global.System.Drawing.Point)
            End Get
            Set
                Me("posCol") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property posRef() As Global.System.Drawing.Point
            Get
                Return CType(Me("posRef"),Global.System.Drawing.Point)
            End Get
            Set
                Me("posRef") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property posPreset() As Global.System.Drawing.Point
            Get
                Return CType(Me("posPreset"),Global.System.Drawing.Point)
            End Get
            Set
                Me("posPreset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property posError() As Global.System.Drawing.Point
            Get
                Return CType(Me("posError"),Global.System.Drawing.Point)
            End Get
            Set
                Me("posError") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property posSelect() As Global.System.Drawing.Point
            Get
                Return CType(Me("posSelect"),Global.System.Drawing.Point)
            End Get
            Set
                Me("posSelect") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property TextRenderType() As Integer
            Get
                Return CType(Me("TextRenderType"),Integer)
            End Get
            Set
                Me("TextRenderType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property RampRadius() As Single
            Get
                Return CType(Me("RampRadius"),Single)
            End Get
            Set
                Me("RampRadius") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property RampSegments() As Integer
            Get
                Return CType(Me("RampSegments"),Integer)
            End Get
            Set
                Me("RampSegments") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RampBearing() As Single
            Get
                Return CType(Me("RampBearing"),Single)
            End Get
            Set
                Me("RampBearing") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-12.5")>  _
        Public Property RampGradient() As Single
            Get
                Return CType(Me("RampGradient"),Single)
            End Get
            Set
                Me("RampGradient") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property RampStraight() As Single
            Get
                Return CType(Me("RampStraight"),Single)
            End Get
            Set
                Me("RampStraight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property RampHeight() As Single
            Get
                Return CType(Me("RampHeight"),Single)
            End Get
            Set
                Me("RampHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property RampStraight2() As Single
            Get
                Return CType(Me("RampStraight2"),Single)
            End Get
            Set
                Me("RampStraight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property RampRadius2() As Single
            Get
                Return CType(Me("RampRadius2"),Single)
            End Get
            Set
                Me("RampRadius2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RampSlopeType() As Integer
            Get
                Return CType(Me("RampSlopeType"),Integer)
            End Get
            Set
                Me("RampSlopeType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RampGradientUse() As Single
            Get
                Return CType(Me("RampGradientUse"),Single)
            End Get
            Set
                Me("RampGradientUse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 100")>  _
        Public Property dlgSmokeLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("dlgSmokeLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("dlgSmokeLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property SplineDist() As Single
            Get
                Return CType(Me("SplineDist"),Single)
            End Get
            Set
                Me("SplineDist") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SplineFilter() As Boolean
            Get
                Return CType(Me("SplineFilter"),Boolean)
            End Get
            Set
                Me("SplineFilter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("120")>  _
        Public Property maxFrameRateActive() As Integer
            Get
                Return CType(Me("maxFrameRateActive"),Integer)
            End Get
            Set
                Me("maxFrameRateActive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property maxFrameRateInActive() As Integer
            Get
                Return CType(Me("maxFrameRateInActive"),Integer)
            End Get
            Set
                Me("maxFrameRateInActive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property StripTopPos() As Integer
            Get
                Return CType(Me("StripTopPos"),Integer)
            End Get
            Set
                Me("StripTopPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property StripSidePos() As Integer
            Get
                Return CType(Me("StripSidePos"),Integer)
            End Get
            Set
                Me("StripSidePos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property StripTopVis() As Boolean
            Get
                Return CType(Me("StripTopVis"),Boolean)
            End Get
            Set
                Me("StripTopVis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property StripSideVis() As Boolean
            Get
                Return CType(Me("StripSideVis"),Boolean)
            End Get
            Set
                Me("StripSideVis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property TxtToFront() As Boolean
            Get
                Return CType(Me("TxtToFront"),Boolean)
            End Get
            Set
                Me("TxtToFront") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial Unicode MS")>  _
        Public Property TextFont() As String
            Get
                Return CType(Me("TextFont"),String)
            End Get
            Set
                Me("TextFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property HideTextWhileRotating() As Boolean
            Get
                Return CType(Me("HideTextWhileRotating"),Boolean)
            End Get
            Set
                Me("HideTextWhileRotating") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property useMassFlow() As Boolean
            Get
                Return CType(Me("useMassFlow"),Boolean)
            End Get
            Set
                Me("useMassFlow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property languageUser() As Integer
            Get
                Return CType(Me("languageUser"),Integer)
            End Get
            Set
                Me("languageUser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property showThickLines() As Boolean
            Get
                Return CType(Me("showThickLines"),Boolean)
            End Get
            Set
                Me("showThickLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property printWhiteBackGround() As Boolean
            Get
                Return CType(Me("printWhiteBackGround"),Boolean)
            End Get
            Set
                Me("printWhiteBackGround") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property rotationDamping() As Boolean
            Get
                Return CType(Me("rotationDamping"),Boolean)
            End Get
            Set
                Me("rotationDamping") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
        Public Property rotationDampingAmount() As Single
            Get
                Return CType(Me("rotationDampingAmount"),Single)
            End Get
            Set
                Me("rotationDampingAmount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkEnableBinding() As Boolean
            Get
                Return CType(Me("FilterChkEnableBinding"),Boolean)
            End Get
            Set
                Me("FilterChkEnableBinding") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkEnableSimplify() As Boolean
            Get
                Return CType(Me("FilterChkEnableSimplify"),Boolean)
            End Get
            Set
                Me("FilterChkEnableSimplify") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property FilterNmTxtA() As Decimal
            Get
                Return CType(Me("FilterNmTxtA"),Decimal)
            End Get
            Set
                Me("FilterNmTxtA") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property FilterNmTxtL() As Decimal
            Get
                Return CType(Me("FilterNmTxtL"),Decimal)
            End Get
            Set
                Me("FilterNmTxtL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FilterChkCombine() As Boolean
            Get
                Return CType(Me("FilterChkCombine"),Boolean)
            End Get
            Set
                Me("FilterChkCombine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkCheckR() As Boolean
            Get
                Return CType(Me("FilterChkCheckR"),Boolean)
            End Get
            Set
                Me("FilterChkCheckR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkCheckS() As Boolean
            Get
                Return CType(Me("FilterChkCheckS"),Boolean)
            End Get
            Set
                Me("FilterChkCheckS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkCheckK() As Boolean
            Get
                Return CType(Me("FilterChkCheckK"),Boolean)
            End Get
            Set
                Me("FilterChkCheckK") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property FilterNmBindN() As Decimal
            Get
                Return CType(Me("FilterNmBindN"),Decimal)
            End Get
            Set
                Me("FilterNmBindN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property FilterNmBindANodes() As Decimal
            Get
                Return CType(Me("FilterNmBindANodes"),Decimal)
            End Get
            Set
                Me("FilterNmBindANodes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property FilterNmBindJ() As Decimal
            Get
                Return CType(Me("FilterNmBindJ"),Decimal)
            End Get
            Set
                Me("FilterNmBindJ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property FilterNmBindI() As Decimal
            Get
                Return CType(Me("FilterNmBindI"),Decimal)
            End Get
            Set
                Me("FilterNmBindI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkBindEnds() As Boolean
            Get
                Return CType(Me("FilterChkBindEnds"),Boolean)
            End Get
            Set
                Me("FilterChkBindEnds") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkBindANodes() As Boolean
            Get
                Return CType(Me("FilterChkBindANodes"),Boolean)
            End Get
            Set
                Me("FilterChkBindANodes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkBindJ() As Boolean
            Get
                Return CType(Me("FilterChkBindJ"),Boolean)
            End Get
            Set
                Me("FilterChkBindJ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FilterChkBindI() As Boolean
            Get
                Return CType(Me("FilterChkBindI"),Boolean)
            End Get
            Set
                Me("FilterChkBindI") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FilterChkEnableDup() As Boolean
            Get
                Return CType(Me("FilterChkEnableDup"),Boolean)
            End Get
            Set
                Me("FilterChkEnableDup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DuctLeakageHoles() As Single
            Get
                Return CType(Me("DuctLeakageHoles"),Single)
            End Get
            Set
                Me("DuctLeakageHoles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DuctLeakageType() As Integer
            Get
                Return CType(Me("DuctLeakageType"),Integer)
            End Get
            Set
                Me("DuctLeakageType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property Transparency() As Integer
            Get
                Return CType(Me("Transparency"),Integer)
            End Get
            Set
                Me("Transparency") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _menuInterceptR() As Boolean
            Get
                Return CType(Me("_menuInterceptR"),Boolean)
            End Get
            Set
                Me("_menuInterceptR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _menuLockTargetR() As Boolean
            Get
                Return CType(Me("_menuLockTargetR"),Boolean)
            End Get
            Set
                Me("_menuLockTargetR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _menuReferenceLockR() As Boolean
            Get
                Return CType(Me("_menuReferenceLockR"),Boolean)
            End Get
            Set
                Me("_menuReferenceLockR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _menuSelectTransparencyR() As Boolean
            Get
                Return CType(Me("_menuSelectTransparencyR"),Boolean)
            End Get
            Set
                Me("_menuSelectTransparencyR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property _menuVerticalR() As Boolean
            Get
                Return CType(Me("_menuVerticalR"),Boolean)
            End Get
            Set
                Me("_menuVerticalR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneSize() As Boolean
            Get
                Return CType(Me("cloneSize"),Boolean)
            End Get
            Set
                Me("cloneSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneAirset() As Boolean
            Get
                Return CType(Me("cloneAirset"),Boolean)
            End Get
            Set
                Me("cloneAirset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneDataDisplay() As Boolean
            Get
                Return CType(Me("cloneDataDisplay"),Boolean)
            End Get
            Set
                Me("cloneDataDisplay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneGasSet() As Boolean
            Get
                Return CType(Me("cloneGasSet"),Boolean)
            End Get
            Set
                Me("cloneGasSet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneHeatSet() As Boolean
            Get
                Return CType(Me("cloneHeatSet"),Boolean)
            End Get
            Set
                Me("cloneHeatSet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneLengthSet() As Boolean
            Get
                Return CType(Me("cloneLengthSet"),Boolean)
            End Get
            Set
                Me("cloneLengthSet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property clonePrimarySet() As Boolean
            Get
                Return CType(Me("clonePrimarySet"),Boolean)
            End Get
            Set
                Me("clonePrimarySet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneSecond() As Boolean
            Get
                Return CType(Me("cloneSecond"),Boolean)
            End Get
            Set
                Me("cloneSecond") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneShock() As Boolean
            Get
                Return CType(Me("cloneShock"),Boolean)
            End Get
            Set
                Me("cloneShock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneTextNodeEntry() As Boolean
            Get
                Return CType(Me("cloneTextNodeEntry"),Boolean)
            End Get
            Set
                Me("cloneTextNodeEntry") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneTextNodeExit() As Boolean
            Get
                Return CType(Me("cloneTextNodeExit"),Boolean)
            End Get
            Set
                Me("cloneTextNodeExit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneTextAirway() As Boolean
            Get
                Return CType(Me("cloneTextAirway"),Boolean)
            End Get
            Set
                Me("cloneTextAirway") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneTunnelSet() As Boolean
            Get
                Return CType(Me("cloneTunnelSet"),Boolean)
            End Get
            Set
                Me("cloneTunnelSet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneWallSet() As Boolean
            Get
                Return CType(Me("cloneWallSet"),Boolean)
            End Get
            Set
                Me("cloneWallSet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneResistance() As Boolean
            Get
                Return CType(Me("cloneResistance"),Boolean)
            End Get
            Set
                Me("cloneResistance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneRock() As Boolean
            Get
                Return CType(Me("cloneRock"),Boolean)
            End Get
            Set
                Me("cloneRock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property locationToolData() As Global.System.Drawing.Point
            Get
                Return CType(Me("locationToolData"),Global.System.Drawing.Point)
            End Get
            Set
                Me("locationToolData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property visibleToolData() As Boolean
            Get
                Return CType(Me("visibleToolData"),Boolean)
            End Get
            Set
                Me("visibleToolData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top")>  _
        Public Property dockedToolData() As Global.System.Windows.Forms.DockStyle
            Get
                Return CType(Me("dockedToolData"),Global.System.Windows.Forms.DockStyle)
            End Get
            Set
                Me("dockedToolData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property locationToolView() As Global.System.Drawing.Point
            Get
                Return CType(Me("locationToolView"),Global.System.Drawing.Point)
            End Get
            Set
                Me("locationToolView") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property visibleToolView() As Boolean
            Get
                Return CType(Me("visibleToolView"),Boolean)
            End Get
            Set
                Me("visibleToolView") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Left")>  _
        Public Property dockedToolView() As Global.System.Windows.Forms.DockStyle
            Get
                Return CType(Me("dockedToolView"),Global.System.Windows.Forms.DockStyle)
            End Get
            Set
                Me("dockedToolView") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property locationLegend() As Global.System.Drawing.Point
            Get
                Return CType(Me("locationLegend"),Global.System.Drawing.Point)
            End Get
            Set
                Me("locationLegend") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property visibleLegend() As Boolean
            Get
                Return CType(Me("visibleLegend"),Boolean)
            End Get
            Set
                Me("visibleLegend") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top, Right")>  _
        Public Property anchorLegend() As Global.System.Windows.Forms.AnchorStyles
            Get
                Return CType(Me("anchorLegend"),Global.System.Windows.Forms.AnchorStyles)
            End Get
            Set
                Me("anchorLegend") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("400")>  _
        Public Property legendDesiredHeight() As Integer
            Get
                Return CType(Me("legendDesiredHeight"),Integer)
            End Get
            Set
                Me("legendDesiredHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property previousDynaGraph() As Integer
            Get
                Return CType(Me("previousDynaGraph"),Integer)
            End Get
            Set
                Me("previousDynaGraph") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property autoArrange() As Boolean
            Get
                Return CType(Me("autoArrange"),Boolean)
            End Get
            Set
                Me("autoArrange") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property dynamicEventButton() As Integer
            Get
                Return CType(Me("dynamicEventButton"),Integer)
            End Get
            Set
                Me("dynamicEventButton") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property optionDynaAir() As Boolean
            Get
                Return CType(Me("optionDynaAir"),Boolean)
            End Get
            Set
                Me("optionDynaAir") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property optionDynaCont() As Boolean
            Get
                Return CType(Me("optionDynaCont"),Boolean)
            End Get
            Set
                Me("optionDynaCont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property optionDynaHeat() As Boolean
            Get
                Return CType(Me("optionDynaHeat"),Boolean)
            End Get
            Set
                Me("optionDynaHeat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property optionDynaGas() As Boolean
            Get
                Return CType(Me("optionDynaGas"),Boolean)
            End Get
            Set
                Me("optionDynaGas") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property contamEventButton() As Integer
            Get
                Return CType(Me("contamEventButton"),Integer)
            End Get
            Set
                Me("contamEventButton") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property fireEventButton() As Integer
            Get
                Return CType(Me("fireEventButton"),Integer)
            End Get
            Set
                Me("fireEventButton") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property optionDynaDPM() As Boolean
            Get
                Return CType(Me("optionDynaDPM"),Boolean)
            End Get
            Set
                Me("optionDynaDPM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dataColours() As Global.System.Collections.ArrayList
            Get
                Return CType(Me("dataColours"),Global.System.Collections.ArrayList)
            End Get
            Set
                Me("dataColours") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property dispersionRate() As Single
            Get
                Return CType(Me("dispersionRate"),Single)
            End Get
            Set
                Me("dispersionRate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property defExplosiveAmount() As Single
            Get
                Return CType(Me("defExplosiveAmount"),Single)
            End Get
            Set
                Me("defExplosiveAmount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneNoteSet() As Boolean
            Get
                Return CType(Me("cloneNoteSet"),Boolean)
            End Get
            Set
                Me("cloneNoteSet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property InvertZoom() As Boolean
            Get
                Return CType(Me("InvertZoom"),Boolean)
            End Get
            Set
                Me("InvertZoom") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3600")>  _
        Public Property defContamTime() As Single
            Get
                Return CType(Me("defContamTime"),Single)
            End Get
            Set
                Me("defContamTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SensorDateLimitUpperCheck() As Boolean
            Get
                Return CType(Me("SensorDateLimitUpperCheck"),Boolean)
            End Get
            Set
                Me("SensorDateLimitUpperCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property smoothingFactor() As Integer
            Get
                Return CType(Me("smoothingFactor"),Integer)
            End Get
            Set
                Me("smoothingFactor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property optionDynaRADON() As Boolean
            Get
                Return CType(Me("optionDynaRADON"),Boolean)
            End Get
            Set
                Me("optionDynaRADON") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pageSettings() As Global.System.Drawing.Printing.PageSettings
            Get
                Return CType(Me("pageSettings"),Global.System.Drawing.Printing.PageSettings)
            End Get
            Set
                Me("pageSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property printerSettings() As Global.System.Drawing.Printing.PrinterSettings
            Get
                Return CType(Me("printerSettings"),Global.System.Drawing.Printing.PrinterSettings)
            End Get
            Set
                Me("printerSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property vectorTextTransparent() As Boolean
            Get
                Return CType(Me("vectorTextTransparent"),Boolean)
            End Get
            Set
                Me("vectorTextTransparent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property vectorTextSize() As Integer
            Get
                Return CType(Me("vectorTextSize"),Integer)
            End Get
            Set
                Me("vectorTextSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property vectorArrowSize() As Integer
            Get
                Return CType(Me("vectorArrowSize"),Integer)
            End Get
            Set
                Me("vectorArrowSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property vectorSolid() As Boolean
            Get
                Return CType(Me("vectorSolid"),Boolean)
            End Get
            Set
                Me("vectorSolid") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property vectorLineSize() As Integer
            Get
                Return CType(Me("vectorLineSize"),Integer)
            End Get
            Set
                Me("vectorLineSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property vectorNodeSize() As Integer
            Get
                Return CType(Me("vectorNodeSize"),Integer)
            End Get
            Set
                Me("vectorNodeSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property vectorArrowShow() As Boolean
            Get
                Return CType(Me("vectorArrowShow"),Boolean)
            End Get
            Set
                Me("vectorArrowShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property vectorNodeShow() As Boolean
            Get
                Return CType(Me("vectorNodeShow"),Boolean)
            End Get
            Set
                Me("vectorNodeShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property vectorTextShow() As Boolean
            Get
                Return CType(Me("vectorTextShow"),Boolean)
            End Get
            Set
                Me("vectorTextShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property vectorIconShow() As Boolean
            Get
                Return CType(Me("vectorIconShow"),Boolean)
            End Get
            Set
                Me("vectorIconShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property vectorIconSize() As Integer
            Get
                Return CType(Me("vectorIconSize"),Integer)
            End Get
            Set
                Me("vectorIconSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property vectorGridShow() As Boolean
            Get
                Return CType(Me("vectorGridShow"),Boolean)
            End Get
            Set
                Me("vectorGridShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property FilterDivide() As Decimal
            Get
                Return CType(Me("FilterDivide"),Decimal)
            End Get
            Set
                Me("FilterDivide") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property textDensity() As Integer
            Get
                Return CType(Me("textDensity"),Integer)
            End Get
            Set
                Me("textDensity") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("142")>  _
        Public Property legendWidth() As Integer
            Get
                Return CType(Me("legendWidth"),Integer)
            End Get
            Set
                Me("legendWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property newsReader() As Integer
            Get
                Return CType(Me("newsReader"),Integer)
            End Get
            Set
                Me("newsReader") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MasterConnectionString() As String
            Get
                Return CType(Me("MasterConnectionString"),String)
            End Get
            Set
                Me("MasterConnectionString") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OfflineMode() As Boolean
            Get
                Return CType(Me("OfflineMode"),Boolean)
            End Get
            Set
                Me("OfflineMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Win8Mode() As Boolean
            Get
                Return CType(Me("Win8Mode"),Boolean)
            End Get
            Set
                Me("Win8Mode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property vectorRefShow() As Boolean
            Get
                Return CType(Me("vectorRefShow"),Boolean)
            End Get
            Set
                Me("vectorRefShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property smoothGraphs() As Boolean
            Get
                Return CType(Me("smoothGraphs"),Boolean)
            End Get
            Set
                Me("smoothGraphs") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property textScaling() As Single
            Get
                Return CType(Me("textScaling"),Single)
            End Get
            Set
                Me("textScaling") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ignoreLowPFans() As Boolean
            Get
                Return CType(Me("ignoreLowPFans"),Boolean)
            End Get
            Set
                Me("ignoreLowPFans") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property cloneExcludeSet() As Boolean
            Get
                Return CType(Me("cloneExcludeSet"),Boolean)
            End Get
            Set
                Me("cloneExcludeSet") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowLogUnits() As Boolean
            Get
                Return CType(Me("ShowLogUnits"),Boolean)
            End Get
            Set
                Me("ShowLogUnits") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowLogDates() As Boolean
            Get
                Return CType(Me("ShowLogDates"),Boolean)
            End Get
            Set
                Me("ShowLogDates") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowLogNames() As Boolean
            Get
                Return CType(Me("ShowLogNames"),Boolean)
            End Get
            Set
                Me("ShowLogNames") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ShowLogMinSize() As Integer
            Get
                Return CType(Me("ShowLogMinSize"),Integer)
            End Get
            Set
                Me("ShowLogMinSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property ShowLogMaxSize() As Integer
            Get
                Return CType(Me("ShowLogMaxSize"),Integer)
            End Get
            Set
                Me("ShowLogMaxSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowLogComments() As Boolean
            Get
                Return CType(Me("ShowLogComments"),Boolean)
            End Get
            Set
                Me("ShowLogComments") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property asynchronousUpdate() As Boolean
            Get
                Return CType(Me("asynchronousUpdate"),Boolean)
            End Get
            Set
                Me("asynchronousUpdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property editBoxHeight() As Integer
            Get
                Return CType(Me("editBoxHeight"),Integer)
            End Get
            Set
                Me("editBoxHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property editBoxWidth() As Integer
            Get
                Return CType(Me("editBoxWidth"),Integer)
            End Get
            Set
                Me("editBoxWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UseDescriptiveName() As Boolean
            Get
                Return CType(Me("UseDescriptiveName"),Boolean)
            End Get
            Set
                Me("UseDescriptiveName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ScaleBoxedText() As Single
            Get
                Return CType(Me("ScaleBoxedText"),Single)
            End Get
            Set
                Me("ScaleBoxedText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property AntiAliasingQuality() As Integer
            Get
                Return CType(Me("AntiAliasingQuality"),Integer)
            End Get
            Set
                Me("AntiAliasingQuality") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VentsimLoading() As Boolean
            Get
                Return CType(Me("VentsimLoading"),Boolean)
            End Get
            Set
                Me("VentsimLoading") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property textBoxToFront() As Boolean
            Get
                Return CType(Me("textBoxToFront"),Boolean)
            End Get
            Set
                Me("textBoxToFront") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property FLOW() As Single
            Get
                Return CType(Me("FLOW"),Single)
            End Get
            Set
                Me("FLOW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.6")>  _
        Public Property FOM() As Single
            Get
                Return CType(Me("FOM"),Single)
            End Get
            Set
                Me("FOM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property WATERIN() As Single
            Get
                Return CType(Me("WATERIN"),Single)
            End Get
            Set
                Me("WATERIN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property WATEROUT() As Single
            Get
                Return CType(Me("WATEROUT"),Single)
            End Get
            Set
                Me("WATEROUT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ScaleTextRelative() As Boolean
            Get
                Return CType(Me("ScaleTextRelative"),Boolean)
            End Get
            Set
                Me("ScaleTextRelative") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property animationSpeed() As Integer
            Get
                Return CType(Me("animationSpeed"),Integer)
            End Get
            Set
                Me("animationSpeed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RecentColour() As Integer
            Get
                Return CType(Me("RecentColour"),Integer)
            End Get
            Set
                Me("RecentColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property RecentText() As Integer
            Get
                Return CType(Me("RecentText"),Integer)
            End Get
            Set
                Me("RecentText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RecentLinked() As Boolean
            Get
                Return CType(Me("RecentLinked"),Boolean)
            End Get
            Set
                Me("RecentLinked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>  _
        Public Property TextBoxForeColor() As Integer
            Get
                Return CType(Me("TextBoxForeColor"),Integer)
            End Get
            Set
                Me("TextBoxForeColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-16777088")>  _
        Public Property TextBoxBackColor() As Integer
            Get
                Return CType(Me("TextBoxBackColor"),Integer)
            End Get
            Set
                Me("TextBoxBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ScaleMessages() As Single
            Get
                Return CType(Me("ScaleMessages"),Single)
            End Get
            Set
                Me("ScaleMessages") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property dynamicGraphicsUpdate() As Boolean
            Get
                Return CType(Me("dynamicGraphicsUpdate"),Boolean)
            End Get
            Set
                Me("dynamicGraphicsUpdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 100")>  _
        Public Property locationCloneOptions() As Global.System.Drawing.Point
            Get
                Return CType(Me("locationCloneOptions"),Global.System.Drawing.Point)
            End Get
            Set
                Me("locationCloneOptions") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _IconResistanceText() As Boolean
            Get
                Return CType(Me("_IconResistanceText"),Boolean)
            End Get
            Set
                Me("_IconResistanceText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _IconHeatText() As Boolean
            Get
                Return CType(Me("_IconHeatText"),Boolean)
            End Get
            Set
                Me("_IconHeatText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _IconFanText() As Boolean
            Get
                Return CType(Me("_IconFanText"),Boolean)
            End Get
            Set
                Me("_IconFanText") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property _TextTransparent() As Boolean
            Get
                Return CType(Me("_TextTransparent"),Boolean)
            End Get
            Set
                Me("_TextTransparent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("760, 428")>  _
        Public Property LicenseBoxSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("LicenseBoxSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("LicenseBoxSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property sizeEditFull() As Global.System.Drawing.Size
            Get
                Return CType(Me("sizeEditFull"),Global.System.Drawing.Size)
            End Get
            Set
                Me("sizeEditFull") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ZoomSteps() As Single
            Get
                Return CType(Me("ZoomSteps"),Single)
            End Get
            Set
                Me("ZoomSteps") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property MinZoomDistance() As Single
            Get
                Return CType(Me("MinZoomDistance"),Single)
            End Get
            Set
                Me("MinZoomDistance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property jacobian() As Integer
            Get
                Return CType(Me("jacobian"),Integer)
            End Get
            Set
                Me("jacobian") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property refOffset() As Single
            Get
                Return CType(Me("refOffset"),Single)
            End Get
            Set
                Me("refOffset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property videoQuality() As Integer
            Get
                Return CType(Me("videoQuality"),Integer)
            End Get
            Set
                Me("videoQuality") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property videoFPS() As Single
            Get
                Return CType(Me("videoFPS"),Single)
            End Get
            Set
                Me("videoFPS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property videoHotSpot() As Boolean
            Get
                Return CType(Me("videoHotSpot"),Boolean)
            End Get
            Set
                Me("videoHotSpot") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property videoStopMotionSpeed() As Integer
            Get
                Return CType(Me("videoStopMotionSpeed"),Integer)
            End Get
            Set
                Me("videoStopMotionSpeed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ActiveWindowOnly() As Boolean
            Get
                Return CType(Me("ActiveWindowOnly"),Boolean)
            End Get
            Set
                Me("ActiveWindowOnly") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property VideoSize() As Integer
            Get
                Return CType(Me("VideoSize"),Integer)
            End Get
            Set
                Me("VideoSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property VideoFormat() As Integer
            Get
                Return CType(Me("VideoFormat"),Integer)
            End Get
            Set
                Me("VideoFormat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BorrowDate() As Date
            Get
                Return CType(Me("BorrowDate"),Date)
            End Get
            Set
                Me("BorrowDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property videoLaunch() As Boolean
            Get
                Return CType(Me("videoLaunch"),Boolean)
            End Get
            Set
                Me("videoLaunch") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property videoFolderOpen() As Boolean
            Get
                Return CType(Me("videoFolderOpen"),Boolean)
            End Get
            Set
                Me("videoFolderOpen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property videoFolderStore() As String
            Get
                Return CType(Me("videoFolderStore"),String)
            End Get
            Set
                Me("videoFolderStore") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property ScreenCaptures() As Integer
            Get
                Return CType(Me("ScreenCaptures"),Integer)
            End Get
            Set
                Me("ScreenCaptures") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MultiFluxEngine() As String
            Get
                Return CType(Me("MultiFluxEngine"),String)
            End Get
            Set
                Me("MultiFluxEngine") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25")>  _
        Public Property Tesselation() As Integer
            Get
                Return CType(Me("Tesselation"),Integer)
            End Get
            Set
                Me("Tesselation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property CurveSegments() As Integer
            Get
                Return CType(Me("CurveSegments"),Integer)
            End Get
            Set
                Me("CurveSegments") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IgnoreHatching() As Boolean
            Get
                Return CType(Me("IgnoreHatching"),Boolean)
            End Get
            Set
                Me("IgnoreHatching") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1314")>  _
        Public Property VentsimServerPort() As Integer
            Get
                Return CType(Me("VentsimServerPort"),Integer)
            End Get
            Set
                Me("VentsimServerPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property VentsimServerAddress() As String
            Get
                Return CType(Me("VentsimServerAddress"),String)
            End Get
            Set
                Me("VentsimServerAddress") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property VentsimServerAuto() As Boolean
            Get
                Return CType(Me("VentsimServerAuto"),Boolean)
            End Get
            Set
                Me("VentsimServerAuto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property maximumResistance2K() As Single
            Get
                Return CType(Me("maximumResistance2K"),Single)
            End Get
            Set
                Me("maximumResistance2K") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Res2KAuto() As Boolean
            Get
                Return CType(Me("Res2KAuto"),Boolean)
            End Get
            Set
                Me("Res2KAuto") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property defaultDXFFilterIndex() As Integer
            Get
                Return CType(Me("defaultDXFFilterIndex"),Integer)
            End Get
            Set
                Me("defaultDXFFilterIndex") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4000")>  _
        Public Property maximumNodes() As Integer
            Get
                Return CType(Me("maximumNodes"),Integer)
            End Get
            Set
                Me("maximumNodes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property VentsimServerPassword() As String
            Get
                Return CType(Me("VentsimServerPassword"),String)
            End Get
            Set
                Me("VentsimServerPassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property gameTonnesHigh() As Single
            Get
                Return CType(Me("gameTonnesHigh"),Single)
            End Get
            Set
                Me("gameTonnesHigh") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property clonePQ() As Boolean
            Get
                Return CType(Me("clonePQ"),Boolean)
            End Get
            Set
                Me("clonePQ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property rollBackSplit() As Single
            Get
                Return CType(Me("rollBackSplit"),Single)
            End Get
            Set
                Me("rollBackSplit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MFLicenseLocation() As String
            Get
                Return CType(Me("MFLicenseLocation"),String)
            End Get
            Set
                Me("MFLicenseLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MFLicenseUserName() As String
            Get
                Return CType(Me("MFLicenseUserName"),String)
            End Get
            Set
                Me("MFLicenseUserName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MFLicenseEmail() As String
            Get
                Return CType(Me("MFLicenseEmail"),String)
            End Get
            Set
                Me("MFLicenseEmail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MFLicenseDLLLocation() As String
            Get
                Return CType(Me("MFLicenseDLLLocation"),String)
            End Get
            Set
                Me("MFLicenseDLLLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property highestScsorePeople() As String
            Get
                Return CType(Me("highestScsorePeople"),String)
            End Get
            Set
                Me("highestScsorePeople") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property textinfront() As Single
            Get
                Return CType(Me("textinfront"),Single)
            End Get
            Set
                Me("textinfront") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property checktime() As String
            Get
                Return CType(Me("checktime"),String)
            End Get
            Set
                Me("checktime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property alarmsound() As Integer
            Get
                Return CType(Me("alarmsound"),Integer)
            End Get
            Set
                Me("alarmsound") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property scriptFiles() As String
            Get
                Return CType(Me("scriptFiles"),String)
            End Get
            Set
                Me("scriptFiles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property pointOfFocus() As Boolean
            Get
                Return CType(Me("pointOfFocus"),Boolean)
            End Get
            Set
                Me("pointOfFocus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property dynamicScriptFiles() As String
            Get
                Return CType(Me("dynamicScriptFiles"),String)
            End Get
            Set
                Me("dynamicScriptFiles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property timer1() As Integer
            Get
                Return CType(Me("timer1"),Integer)
            End Get
            Set
                Me("timer1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.01")>  _
        Public Property fuseTolerance() As Single
            Get
                Return CType(Me("fuseTolerance"),Single)
            End Get
            Set
                Me("fuseTolerance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IncludeBindDuct() As Boolean
            Get
                Return CType(Me("IncludeBindDuct"),Boolean)
            End Get
            Set
                Me("IncludeBindDuct") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ConvertContourTolerance() As Single
            Get
                Return CType(Me("ConvertContourTolerance"),Single)
            End Get
            Set
                Me("ConvertContourTolerance") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FirstInstall() As Boolean
            Get
                Return CType(Me("FirstInstall"),Boolean)
            End Get
            Set
                Me("FirstInstall") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mozilla/5.0 (compatible, MSIE 11, Windows NT 6.3; Trident/7.0;  rv:11.0) l"& _ 
            "ike Gecko")>  _
        Public Property UserAgent() As String
            Get
                Return CType(Me("UserAgent"),String)
            End Get
            Set
                Me("UserAgent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MessageIDRead() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("MessageIDRead"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("MessageIDRead") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("700")>  _
        Public Property messageFormSizeX() As Integer
            Get
                Return CType(Me("messageFormSizeX"),Integer)
            End Get
            Set
                Me("messageFormSizeX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property messageFormSizeY() As Integer
            Get
                Return CType(Me("messageFormSizeY"),Integer)
            End Get
            Set
                Me("messageFormSizeY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MessageIDDeleted() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("MessageIDDeleted"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("MessageIDDeleted") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property PreviousLicenseSetting() As Integer
            Get
                Return CType(Me("PreviousLicenseSetting"),Integer)
            End Get
            Set
                Me("PreviousLicenseSetting") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1800")>  _
        Public Property ScriptFileTime() As Integer
            Get
                Return CType(Me("ScriptFileTime"),Integer)
            End Get
            Set
                Me("ScriptFileTime") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property ScriptFileLoops() As Integer
            Get
                Return CType(Me("ScriptFileLoops"),Integer)
            End Get
            Set
                Me("ScriptFileLoops") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property CursorScaling() As Single
            Get
                Return CType(Me("CursorScaling"),Single)
            End Get
            Set
                Me("CursorScaling") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property RFFileSaveLocation() As String
            Get
                Return CType(Me("RFFileSaveLocation"),String)
            End Get
            Set
                Me("RFFileSaveLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property IconSizeChange() As Integer
            Get
                Return CType(Me("IconSizeChange"),Integer)
            End Get
            Set
                Me("IconSizeChange") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property autoExclude() As Boolean
            Get
                Return CType(Me("autoExclude"),Boolean)
            End Get
            Set
                Me("autoExclude") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HeatEventButton() As Integer
            Get
                Return CType(Me("HeatEventButton"),Integer)
            End Get
            Set
                Me("HeatEventButton") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property AutoSaveRedundancyCount() As Integer
            Get
                Return CType(Me("AutoSaveRedundancyCount"),Integer)
            End Get
            Set
                Me("AutoSaveRedundancyCount") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60")>  _
        Public Property AutoArchive() As Integer
            Get
                Return CType(Me("AutoArchive"),Integer)
            End Get
            Set
                Me("AutoArchive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AutoArchiveEnabled() As Boolean
            Get
                Return CType(Me("AutoArchiveEnabled"),Boolean)
            End Get
            Set
                Me("AutoArchiveEnabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DeswikCoordinate() As Integer
            Get
                Return CType(Me("DeswikCoordinate"),Integer)
            End Get
            Set
                Me("DeswikCoordinate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DeswikShape() As Integer
            Get
                Return CType(Me("DeswikShape"),Integer)
            End Get
            Set
                Me("DeswikShape") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property previousShortGraph() As Integer
            Get
                Return CType(Me("previousShortGraph"),Integer)
            End Get
            Set
                Me("previousShortGraph") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property backupSession() As Integer
            Get
                Return CType(Me("backupSession"),Integer)
            End Get
            Set
                Me("backupSession") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property scalePanel() As Boolean
            Get
                Return CType(Me("scalePanel"),Boolean)
            End Get
            Set
                Me("scalePanel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10000, 0")>  _
        Public Property ScaleLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("ScaleLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("ScaleLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ScaleWidth() As Integer
            Get
                Return CType(Me("ScaleWidth"),Integer)
            End Get
            Set
                Me("ScaleWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ScaleHeight() As Integer
            Get
                Return CType(Me("ScaleHeight"),Integer)
            End Get
            Set
                Me("ScaleHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top, Right")>  _
        Public Property ScaleAnchor() As Global.System.Windows.Forms.AnchorStyles
            Get
                Return CType(Me("ScaleAnchor"),Global.System.Windows.Forms.AnchorStyles)
            End Get
            Set
                Me("ScaleAnchor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CopyFlyToStandard() As Boolean
            Get
                Return CType(Me("CopyFlyToStandard"),Boolean)
            End Get
            Set
                Me("CopyFlyToStandard") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowWelcome() As Boolean
            Get
                Return CType(Me("ShowWelcome"),Boolean)
            End Get
            Set
                Me("ShowWelcome") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShowQuickSettings() As Boolean
            Get
                Return CType(Me("ShowQuickSettings"),Boolean)
            End Get
            Set
                Me("ShowQuickSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property VentsimServerLicNumber() As Integer
            Get
                Return CType(Me("VentsimServerLicNumber"),Integer)
            End Get
            Set
                Me("VentsimServerLicNumber") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UseUserAgent() As Boolean
            Get
                Return CType(Me("UseUserAgent"),Boolean)
            End Get
            Set
                Me("UseUserAgent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property UseNetworkCredentials() As Boolean
            Get
                Return CType(Me("UseNetworkCredentials"),Boolean)
            End Get
            Set
                Me("UseNetworkCredentials") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolDataVisible() As Boolean
            Get
                Return CType(Me("ToolDataVisible"),Boolean)
            End Get
            Set
                Me("ToolDataVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3, 0")>  _
        Public Property ToolDataLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("ToolDataLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("ToolDataLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ToolViewVisible() As Boolean
            Get
                Return CType(Me("ToolViewVisible"),Boolean)
            End Get
            Set
                Me("ToolViewVisible") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3, 0")>  _
        Public Property ToolViewLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("ToolViewLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("ToolViewLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Top")>  _
        Public Property ToolDataAnchor() As Global.System.Windows.Forms.AnchorStyles
            Get
                Return CType(Me("ToolDataAnchor"),Global.System.Windows.Forms.AnchorStyles)
            End Get
            Set
                Me("ToolDataAnchor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Left")>  _
        Public Property ToolViewAnchor() As Global.System.Windows.Forms.AnchorStyles
            Get
                Return CType(Me("ToolViewAnchor"),Global.System.Windows.Forms.AnchorStyles)
            End Get
            Set
                Me("ToolViewAnchor") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public ReadOnly Property ProductCode() As Integer
            Get
                Return CType(Me("ProductCode"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property optionDynaDUST() As Boolean
            Get
                Return CType(Me("optionDynaDUST"),Boolean)
            End Get
            Set
                Me("optionDynaDUST") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://licensing.example/license/licensing.asmx")>  _
        Public ReadOnly Property SyraVio_Licensing_Licensing() As String
            Get
                Return CType(Me("SyraVio_Licensing_Licensing"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
End Namespace
