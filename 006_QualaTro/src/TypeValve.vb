''' <summary>
''' A structure for characterizing valves by flow and value output.  This presumes that a lookup table in flow->value output has been loaded.
''' </summary>
Public Structure typeValve
    ''' <summary>
    ''' A Structure is copied on every assignment, and when it is read through a List indexer or a
    ''' For Each variable. Setting a member on such a copy leaves the stored valve unchanged, so the
    ''' copy must be written back to keep the change.
    ''' </summary>
    Private valveType As valveSelection
    ''' <summary>
    ''' Size, maximum pressure and cost are Single, which holds about seven significant digits.
    ''' Mixing them with the Double pressure fields widens them without adding precision.
    ''' </summary>
    Private valveSize As Single
    Private valveMaxPressure As Single
    Private valveCost As Single

    Private valveResistance As Double

    Private valvePressure As Double

    Private valveName As String
    Private valveNote As String
    ''' <summary>
    ''' These three arrays are Shared, so every valve reads the same entries. Because they are
    ''' public and mutable, a change made by any caller is seen by all valves.
    ''' </summary>
    Public Shared typeDescriptions As String()
    Public Shared typeControl As String()
    Public Shared typeAuto As String()
    ''' <summary>
    ''' sort and icon are plain public fields, so no property code runs when they change. A default
    ''' valve has both at 0.
    ''' </summary>
    Public sort As Integer
    Private valveFixValue As Boolean
    Public icon As Integer
    Private valveKv As Double

    Private valveFactor As Single

    Private valveSetPressure As Double
    Private valveRatio As Double
    Private valveOpening As Single
    Public status As statusCheck
    ''' <summary>
    ''' All three are 0 in a default valve, so 0 cannot be told apart from a value that was never
    ''' assigned.
    ''' </summary>
    Public entryPipe, dummyPipe, exitPipe As Integer
    Private valveFixFlow As Double
    Private valveKvAtOpening As Double


    ''' <summary>
    ''' False in a default valve until it is set.
    ''' </summary>
    Public fullyOpen As Boolean

    ''' <summary>
    ''' Runs once, before the shared arrays are first used, and fixes their lengths.
    ''' typeDescriptions takes indices 0 to 9, and typeControl and typeAuto take 0 to 4. A larger
    ''' index throws IndexOutOfRangeException.
    ''' </summary>
    Shared Sub New()
        typeDescriptions = New String() {"", "", "", "", "", "", "", "", "", ""}
        typeControl = New String() {"", "", "", "", ""}
        typeAuto = New String() {"", "", "", "", ""}
    End Sub

    ''' <summary>
    ''' Type of valve
    ''' </summary>
    Public Property type As valveSelection
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As valveSelection)

        End Set
    End Property
    ''' <summary>
    ''' Size of valve (mm or inches)
    ''' </summary>
    Public Property size As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property
    ''' <summary>Max Pressure (barg)</summary>
    Public Property maxPressure As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property
    ''' <summary>
    ''' Cost (Naira)
    ''' </summary>
    Public Property cost As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property


    ''' <summary>
    ''' Pressure difference of full open valve (Pa)
    ''' </summary>
    Public Property resistance As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property
    ''' <summary>
    ''' Current pressure difference of Valve (Pa)
    ''' </summary>
    Public Property pressure As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' Name by which the valves are known
    ''' </summary>
    Public Property name As String
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As String)

        End Set
    End Property
    ''' <summary>
    ''' Any extra information
    ''' </summary>
    Public Property note As String
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As String)

        End Set
    End Property
    ''' <summary>
    ''' if valve is automatic or is fixed and cannot be changed?
    ''' </summary>
    Public Property fixValue As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)

        End Set
    End Property

    Public Function IsControlValve() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Kv
    ''' </summary>
    Public Property Kv As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property


    ''' <summary>
    ''' Kv@Opening
    ''' </summary>
    Public Property KvAtOpening As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' Pressure at which valve is set to open (Pa)
    ''' </summary>
    Public Property setPressure As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property

    ''' <summary>
    ''' Factor (1 to decrease, greater than 1 to increase)
    ''' </summary>
    Public Property factor As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property

    Public Property ratio As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property


    ''' <summary>
    ''' Flow rate to which the valve is set
    ''' </summary>
    Public Property fixFlow As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Double)

        End Set
    End Property


    ''' <summary>
    ''' Valve position 0 (closed) to 1 (open)
    ''' </summary>
    Public Property opening As Single
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Set(value As Single)

        End Set
    End Property

    ''' <summary>
    ''' Indexing function for retrieving resistance of full open valve input density (kg/m3)
    ''' </summary>
    Default Public ReadOnly Property returnValveResistanceFullOpen(density As Single) As Double
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
        Get

        End Get
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Property
End Structure
