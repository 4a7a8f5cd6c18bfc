' Declares the shared licensing data types: a mail message record, enums for actions, product
' versions, license kinds, options, server modes and license status, and a string record. It also
' defines an enum converter that first looks a string up in a description map and otherwise falls
' back to the standard EnumConverter parsing.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Imports System.Security.Cryptography
Imports Models

Namespace SyraVio
Public Structure TypeMailMessages
    Public MessageIDstr1 As String
    Public Headlinestr1 As String
    Public Contentstr1 As String
    Public Linkstr1 As String
    Public PublishDate1 As Date
    Public readIt As Boolean
    Public deleted As Boolean
    Public selected As Boolean
End Structure
''' <summary>
''' Values start at nil = 0 and each later member is one more than the previous, so readsingle is 1
''' and returned is 18.
''' </summary>
Public Enum TypeAction
    nil = 0
    readsingle
    update
    readmultiple
    readall
    highest
    delete
    add
    test
    handshake
    email
    network 'set and read network usage logging feature status
    updateeditor
    [get]
    verified
    deb
    deleted
    borrowed
    returned
End Enum
''' <summary>
''' The PUMPSIM and VOLTSIM members share the last digit of the matching base product; for example,
''' PUMPSIM_FULL_STANDARD = 43 and VOLTSIM_FULL_STANDARD = 53 both end in the 3 of FULL_STANDARD.
''' </summary>
Public Enum versionTypes
    DONTKNOW = -1
    VIEWER = 0
    DEMO_STANDARD = 1
    DEMO_ADVANCED = 2
    FULL_STANDARD = 3
    FULL_ADVANCED = 4
    FULL_PREMIUM = 5
    CONTROL_ROOM = 6
    VENTLOG = 20
    PUMPSIM_DEMO_STANDARD = 41
    PUMPSIM_DEMO_ADVANCED = 42
    PUMPSIM_FULL_STANDARD = 43
    PUMPSIM_FULL_ADVANCED = 44
    PUMPSIM_FULL_PREMIUM = 45
    VOLTSIM_DEMO_STANDARD = 51
    VOLTSIM_DEMO_ADVANCED = 52
    VOLTSIM_FULL_STANDARD = 53
    VOLTSIM_FULL_ADVANCED = 54
    VOLTSIM_FULL_PREMIUM = 55
End Enum
''' <summary>
''' The unnumbered members continue from REMOTENETWORK = 12, so DO_NOT_SAVE_TO_DISK is 13,
''' CONTROL_ROOM is 21 and EDUCATIONAL is 26.
''' </summary>
Public Enum licenseTypes
    DONTKNOW = -1
    VIEW_ONLY = 0
    EVALUATION = 1
    PENDING = 2
    TRAININGCOURSE = 3
    UNIVERSITY = 4
    GOVERNMENT = 5
    RESEARCH = 6
    RENTAL_3MONTHS = 7
    RENTAL_6MONTHS = 8
    RENTAL_12MONTHS = 9
    FULL_LICENSE = 10
    UNIVERSITYLTD = 11
    REMOTENETWORK = 12
    DO_NOT_SAVE_TO_DISK
    DLL
    VENTFIRE_PLUS
    VENTSIM_CONNECT
    FLUID_FLOW
    COMPRESSIBLE
    CLOUDMINE
    MULTIFLUX
    CONTROL_ROOM
    DEMONSTRATION
    VENTSIM_MINE_SETUP
    RESEARCH_TRIAL
    SERVER_RESEARCH
    EDUCATIONAL

End Enum

''' <summary>
''' This enum starts at 1, as serverModes does, so no member equals the default value 0.
''' </summary>
Public Enum optionTypes
    VENTFIRE = 1
    VENTOBSERVE
End Enum

Public Enum serverModes
    ServerModeInternet = 1
    ServerModeLocal
End Enum

Public Enum LicenseStatus
    none = 0
    available = 1
    inUse = 2
End Enum

End Namespace

Namespace Converters
''' <summary>
''' Extension to enum type converters that will fetch constant values from Description attributes.
''' This is a mechanism to allow cross-language database work between C# and E.g. MS SQL
''' </summary>
Friend Class EnumTypeConverter
    Inherits EnumConverter

    Public Sub New(type As Type)
        MyBase.New(type)
    End Sub

    Private Function GetDescriptionMap(culture As Globalization.CultureInfo) As Dictionary(Of String, Object)
        Return Nothing
    End Function

    ''' <summary>
    ''' A description lookup happens only when the map exists and value is a String. A non-string
    ''' value or an unknown key leaves result as Nothing, and the call falls through to the base
    ''' enum parsing.
    ''' </summary>
    Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object) As Object
        Dim descriptions As Dictionary(Of String, Object) = GetDescriptionMap(culture)
        Dim text As String

        If Nothing IsNot descriptions Then
            text = TryCast(value, String)
            Dim result As Object
            If text Is Nothing Then
                result = Nothing
            Else
                descriptions.TryGetValue(text, result)
            End If

            If result IsNot Nothing Then
                Return result
            End If
        End If

        'cannot find a description in the enum                
        'use the default conversion
        Return MyBase.ConvertFrom(context, culture, value)
    End Function
    ''' <summary>
    ''' This passes straight to the base converter, so output uses the enum member names rather than
    ''' any description text.
    ''' </summary>
    Public Overrides Function ConvertTo(context As ITypeDescriptorContext, Culture As Globalization.CultureInfo, Value As Object, destinationType As Type) As Object
        Return MyBase.ConvertTo(context, Culture, Value, destinationType)
    End Function
End Class
End Namespace

Namespace Models
''' <summary>
''' In a default StringRecord, all four fields are Nothing.
''' </summary>
Friend Structure StringRecord
    Public Name As String
    Public [Alias] As String
    Public Value As String
    Public Tag As String
End Structure
End Namespace
