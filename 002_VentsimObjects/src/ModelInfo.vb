Imports System.IO
Imports QualaTro.IO
Imports QualaTro.Status

''' <summary>
''' File-level information about a model, plus the table of error messages keyed by error code.
''' </summary>
Public Class ModelInfo

	''' <summary> Get the version number of the file </summary>
	Public Property FileVersion() As Single

	''' <summary> Get the date and time the file was created </summary>
	Public Property FileDate() As Date

	''' <summary> Get the memo associate with the file </summary>
	Public Property FileMemo() As String

	''' <summary> Get the file comment associate with the file </summary>
	Public Property FileComment() As String

	Private _sCurrentFileVersion As String
	''' <summary> Get the current version for this file </summary>
	Public Property CurrentFileVersion() As String
		Get
			Return _sCurrentFileVersion
		End Get
		Set(ByVal value As String)
			_sCurrentFileVersion = value
		End Set
	End Property

	''' <summary> Get the license number </summary>
	Public Property LicenseNumber() As Integer
	''' <summary> Get the company name registered with the license </summary>
	Public Property Company() As String
	''' <summary> Get the site name registered with the license </summary>
	Public Property Site() As String

	''' <summary> Get the linked name </summary>
	Public Property LinkedName() As String
		Get
			Return Nothing
		End Get
		Set(ByVal value As String)
		End Set
	End Property

	''' <summary> Get the linked state </summary>
	Public Property Linked() As Boolean
		Get
			Return True
		End Get
		Set(ByVal value As Boolean)
		End Set
	End Property

	''' <summary> Get the linked code </summary>
	Public Property LinkedCode() As Long
		Get
			Return 0L
		End Get
		Set(ByVal value As Long)
		End Set
	End Property

	''' <summary> Get the Created With Guid </summary>
	Public Property CreatedWithGuidIdentification() As String
		Get
			Return Nothing
		End Get
		Set(ByVal value As String)
		End Set
	End Property

	''' <summary> Get the active view </summary>
	Public Function GetActiveView(ByVal index As Integer, ByRef model As VentSimModel) As ActiveView
		Return Nothing
	End Function

	''' <summary> Get the password </summary>
	Public Property Password() As String
		Get
			Return Nothing
		End Get
		Set(ByVal value As String)
		End Set
	End Property

	''' <summary> Sets whether the settings in properties are fixed </summary>
	Public Property PasswordLock() As Boolean
		Get
			Return True
		End Get
		Set(ByVal value As Boolean)
		End Set
	End Property

	''' <summary> Sets whether the file is saved as read only </summary>
	Public Property PasswordReadOnly() As Boolean
		Get
			Return True
		End Get
		Set(ByVal value As Boolean)
		End Set
	End Property

	''' <summary> Sets whether the file is saved as constant view only </summary>
	Public Property PasswordViewOnly() As Boolean
		Get
			Return True
		End Get
		Set(ByVal value As Boolean)
		End Set
	End Property

	''' <summary> Sets whether the password failed to match when loading the file </summary>
	Public Property PasswordFailed() As Boolean
		Get
			Return True
		End Get
		Set(ByVal value As Boolean)
		End Set
	End Property


	Public desWikUnits As Integer
	Public isDeswik As Boolean

	''' <summary> Password manager Name associated with the ventsim file </summary>
	Private _sDeswikManagerNname As String

	''' <summary> Preserve file identification from a previous model (usually a database contains a master model and then a copy of these details for each scenario) </summary>
	Private _bPreserveIdentityFromMother As Boolean

	''' <summary> Preserve File Version from a previous model (usually a database contains a master model and then a copy of these details for each scenario) </summary>
	Private _iPreserveMotherVersion As Long

	Private _sMotherModelName As String


	''' <summary> Saved Views </summary>
	Public SavedViews As List(Of SavedView)
	''' <summary> Active Views </summary>
	Public ActiveViews As List(Of ActiveView)
	''' <summary> Default View </summary>
	Public DefaultView As SavedView


	''' <summary> The name of the origin Ventsim file before it is exported by Deswik.Core </summary>
	Private _owner As String


	''' <summary> Store the ventsim version in which the models were created with (for writing out until next release)</summary>
	Private _createdWithGuidId As Boolean
	''' <summary> Store the ventsim version in which the models were created with (for writing out until next release)</summary>
	Private _thirteenByteRecord As Boolean
	''' <summary> Store the ventsim version in which the models were created with (for writing out until next release)</summary>
	Private _writeOutProperties As Boolean
	''' <summary> Store the ventsim version in which the models were created with (for writing out until next release)</summary>
	Private _singlePrecision As Boolean


	''' <summary> Coordinate system used for the ventsim model </summary>
	Public Coordinates As QualaTro.clsCoordinates

#Region "Storage"
	''' <summary> The ventsim file header data structure </summary>
	Private _tVentsimFileHeader As QualaTro.TypeVentsimFileHeader
	''' <summary> Array of all the Error Names </summary>
	Public ErrorNames() As String
#End Region

#Region "Functions"

	''' <summary> Populates the Error Names Array </summary>
	Public Sub PopulateErrorNames()
		' Progress is reported before the table is built so the status shows while it fills.
		Status.Invoke(Status.EnumProgress.Status)
		Status.Invoke("Populating error names...")

		' ReDim gives an upper bound, not a count, so this makes 230 slots indexed 0 to 229.
		' Slot 0 and every code not listed below (for example 49, 73, 75 to 79) stay Nothing,
		' so a lookup by code can return Nothing.
		ReDim ErrorNames(229)

		' Codes start at 1. Repeated texts such as 6 and 7, 67 and 68, or 200 to 204 are
		' separate codes that share wording. Lookups go by code, so each slot must stay at its
		' own index.
		ErrorNames(1) = "Invalid Version Code"
		ErrorNames(2) = "Invalid Header length"
		ErrorNames(3) = "Invalid Registration Keys"
		ErrorNames(4) = "Invalid VBODY length"
		ErrorNames(5) = "Invalid AIRWAY length"
		ErrorNames(6) = "Invalid FirstLat byte"
		ErrorNames(7) = "Invalid FirstLat byte"
		ErrorNames(8) = "Invalid VENT BOSS Statement (Needs BUMP)"
		ErrorNames(9) = "Invalid AIRWAY record - Unable to find matching index"
		ErrorNames(10) = "Invalid AIRWAY index"
		ErrorNames(11) = "Invalid ENDCON record"
		ErrorNames(12) = "Invalid NEXTCON record"
		ErrorNames(13) = "Invalid Type (CONDUIT)"
		ErrorNames(14) = "Invalid Number: Duplicate Conduit Number"
		ErrorNames(15) = "Zero value invalid"
		ErrorNames(16) = "Invalid range of value#"
		ErrorNames(17) = "Invalid Number: duplicate SLAVE Index"
		ErrorNames(18) = "Invalid Index Number (For EndType)"
		ErrorNames(19) = "A FAN RecordIndex number has been entered already (duplicate entry)"
		ErrorNames(20) = "A BaroPressure RecordIndex number has been entered already (duplicate entry)"
		ErrorNames(21) = "A UseOutDust RecordIndex number has already been entered (duplicate entry)"
		ErrorNames(22) = "A DgMix RecordIndex number has been entered already (duplicate entry)"
		ErrorNames(23) = "Air Heating Error (not used)"
		ErrorNames(24) = "Number entry has not been entered before increment/decrement or fixed leakage is entered "
		ErrorNames(25) = "REGULATOR RecordIndex number has already been entered (duplicate entry)"
		ErrorNames(26) = "VSMOKE number has already been entered (Smoke for this conduit has already been traced)"
		ErrorNames(27) = "DIFFUSER RecordIndex number has already been entered (duplicate entry)"
		ErrorNames(28) = "Number has already been entered before a range of numbers was to be entered "
		ErrorNames(29) = "VRESISTANCE number has already been entered (duplicate entry)"
		ErrorNames(30) = "Evaporation Error"
		ErrorNames(31) = "Temperature Leveling Error (not used)"
		ErrorNames(32) = "Evaporation Calculation Error (not used)"
		ErrorNames(33) = "TEMPERATURE RecordIndex number has already been entered (duplicate entry) "
		ErrorNames(34) = "DGLOSS RecordIndex number has already been entered (duplicate entry) "
		ErrorNames(35) = "RAMP RecordIndex number has already been entered (duplicate entry) "
		ErrorNames(36) = "PITE RecordIndex number has already been entered (duplicate entry) "
		ErrorNames(37) = "PlotBox RecordIndex number has already been entered (duplicate entry) "
		ErrorNames(38) = "PATH RecordIndex number has already been entered (duplicate entry) "
		ErrorNames(39) = "Attempt to set DENSITY When DENSITY has already been set (duplicate entry) "
		ErrorNames(40) = "Invalid Flag Value (for GIANT)"
		ErrorNames(41) = "Invalid Flag Value (for Pressurized RoomTable)"
		ErrorNames(42) = "Invalid Flag Value (for RoomPlot & TriangleTable)"
		ErrorNames(43) = "Duplicate Fluid Flux definition"
		ErrorNames(44) = "Number of nodes must be >1"
		ErrorNames(45) = "Diesel Type Reference Error"
		ErrorNames(46) = "Invalid Number of Conduits heading to or from a node (must be ±<10)"
		ErrorNames(47) = "Erroneous Node Junction Warning (not implemented)"
		ErrorNames(48) = "Invalid setting of Conduit Type NUMBER (must be ±<100)"
		ErrorNames(50) = "File is read only "
		ErrorNames(51) = "Invalid Node Number for Bend"
		ErrorNames(52) = "Cannot define Node Identification for more than one conduit (duplicate entry)"
		ErrorNames(53) = "Nozzle already defined"
		ErrorNames(54) = "Duplicate GIANT definition"
		ErrorNames(55) = "Invalid pressure boundary value"
		ErrorNames(56) = "Invalid number of Islands for giants (varies between 2 and 8 islands)"
		ErrorNames(57) = "Invalid Regulator Link number (must be ±<100)"
		ErrorNames(58) = "Invalid Leung Code definition"
		ErrorNames(59) = "Invalid Model type"
		ErrorNames(60) = "Duplicate Model type"
		ErrorNames(61) = "Number already entered (duplicate entry) between two numbers"
		ErrorNames(62) = "Duplicate PITDRAG definition (limited to one drag pit per node)"
		ErrorNames(63) = "Invalid Leung Code value (must be one^)"
		ErrorNames(64) = "Invalid Leung Code definition "
		ErrorNames(65) = "Number is different from definition (inconsistent entry)"
		ErrorNames(66) = "Invalid Fluid Case identification "
		ErrorNames(67) = "No variable read into string (not valid file)"
		ErrorNames(68) = "No variable read into string (not valid file)"
		ErrorNames(69) = "Invalid signal in 5.50 Version header (not valid file)"
		ErrorNames(70) = "Exceeding limit of 3 Pumps per Conduit"
		ErrorNames(71) = "Invalid Pump Number for Conduit"
		ErrorNames(72) = "Duplicate Bend Numbers for Node"
		ErrorNames(74) = "Invalid check value for Pump Index"
		ErrorNames(80) = "Invalid HETROGENEITY string entry"
		ErrorNames(90) = "Invalid Layer orientation string entry (File corrupt)"
		ErrorNames(91) = "Invalid Layer number string entry (File corrupt)"
		ErrorNames(92) = "Invalid VLAYER orientation and number string entries (File corrupt)"
		ErrorNames(93) = "Duplicate entry"
		ErrorNames(94) = "Error: Invalid entry number"
		ErrorNames(95) = "Invalid Temperature string entry (File corrupt)"
		ErrorNames(98) = "Invalid Hetro orientation entry (File corrupt)"
		ErrorNames(100) = "Erroneous Graph Code"
		ErrorNames(101) = "Invalid PES data (No longer used)"
		ErrorNames(102) = "Invalid POC data (No longer used)"
		ErrorNames(120) = "No properties out"
		ErrorNames(130) = "Invalid color table in ""properties.in"""
		ErrorNames(131) = "Invalid color table No. in ""properties.in"""
		ErrorNames(132) = "Invalid Bad Check Value in ""properties.in"""
		ErrorNames(134) = "Invalid number of passes in ""ev.out"""
		ErrorNames(135) = "Invalid Bad Check Value in ""ev.in"""
		ErrorNames(136) = "Error (insufficient) Numbers entered for legend colors"
		ErrorNames(137) = "Duplicate CoolingTower definition"
		ErrorNames(139) = "Invalid code in ""properties.in"""
		ErrorNames(140) = "Invalid unit division number (Nx, Ny, Nz) in ""properties.in"""
		ErrorNames(150) = "Error in Mine Airflow Fraction (properties.in)"
		ErrorNames(151) = "Erroneous Temperature entry (properties.in)"
		ErrorNames(152) = "Erroneous Concentration Value (properties.in)"
		ErrorNames(153) = "Erroneous Concentration Invalid CON Code Value (properties.in)"
		ErrorNames(154) = "Erroneous Concentration Invalid AIRWAY Code Value (properties.in)"
		ErrorNames(155) = "Erroneous Concentration Missing AIRWAY (properties.in)"
		ErrorNames(160) = "Error: Parse reading properties in ActiveView"
		ErrorNames(161) = "Duplicate entry of Mine Level (read from properties.in)"
		ErrorNames(162) = "Cannot find system Open file dialog (interop operator)"
		ErrorNames(163) = "Cannot find system Save As file dialog (interop operator)"
		ErrorNames(170) = "Duplicate model definition of variable air flow (Fire etc.)"
		ErrorNames(171) = "Reading properties file: limit of 4 variable pumps"
		ErrorNames(172) = "Illegal Pump Code in ""properties.in"""
		ErrorNames(173) = "Illegal Pump Code in ""properties.in"""
		ErrorNames(174) = "Attempt to set Wind Speed When Wind Speed has already been set (duplicate entry)"
		ErrorNames(175) = "Attempt to set Volumeric Flow When Volumeric Flow has already been set (duplicate entry)"
		ErrorNames(176) = "Under 4.11 Version FAN might not function properly (not valid file)"
		ErrorNames(178) = "Under 4.09 Version FAN might not function properly (not valid file)"
		ErrorNames(190) = "Property ActiveView File name read disagrees with List (internal data inconsistency "
		ErrorNames(191) = "No Data defined (No data exists for export)"
		ErrorNames(200) = "Wrong language table index"
		ErrorNames(201) = "Wrong language table index"
		ErrorNames(202) = "Wrong language table index"
		ErrorNames(203) = "Wrong language table index"
		ErrorNames(204) = "Wrong language table index"
		ErrorNames(205) = "User selected cancel button"
		ErrorNames(206) = "Invalid entry. Probably a wrong-type entry"
		ErrorNames(207) = "Invalid entry. Probably an obsolete feature"
		ErrorNames(228) = "FileNumber at the end of the file is duplicated"
		ErrorNames(229) = "Password set for this data file, but was not checked"

		' ReDim Preserve keeps the entries whose index fits the new bound and drops the rest.
		' If Warnings.MAX is 200, entries 200 to 229 are lost. If it is larger than 230, the
		' new slots start as Nothing. Either way the length becomes Warnings.MAX, so any code
		' below MAX stays inside the bounds. The pressure message is assigned after the resize
		' so that its slot exists even when its index is above 229.
		ReDim Preserve ErrorNames(Warnings.MAX - 1) 'Reduce array size to fit enumeration

		'Set Invalid Pressures
		ErrorNames(Warnings.INVALID_PRESSURE) = "Pressure values could be invalid (generally should match atmospheric pressure)"

	End Sub


	''' <summary> Clears the object of data </summary>
	Public Sub Clear()
		' SavedViews and ActiveViews are only declared here and never created, so they must
		' already hold a list or these calls throw. The lists are emptied rather than
		' replaced, so any other holder of the same list also sees them empty. Coordinates and
		' the file properties are left as they are.
		SavedViews.Clear()
		ActiveViews.Clear()
		DefaultView = Nothing

		' After Clear the table is gone, and PopulateErrorNames has to run again before any
		' message is looked up by code.
		ErrorNames = Nothing
	End Sub

#End Region
End Class
