Imports epanet
Imports QualaTro
Imports VentsimObjects
Imports VentsimData
Imports VentsimGraph


''' <summary>
''' Gradient solver built on the EPANET hydraulic engine. It replaces the base mesh structure
''' and array building with its own overrides.
''' </summary>
Public Class AirSimulationGradient
    Inherits AirSimulation

    Public randomizingResistances As Boolean
    Dim BlastConfidenceLoop As Integer

    Public Sub New(ByRef simulator As Simulation)
        MyBase.New(simulator)
    End Sub

    Private ReadOnly Property CurrentState As SimulationState
        Get
            Return Nothing
        End Get
    End Property

    Private ReadOnly Property SavedEPANETInfo As EPASavedInformation
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Overrides the base property, so callers holding an AirSimulation reference reach this
    ''' one. It also reads True on every call and stores nothing on set.
    ''' </summary>
    Public Overrides Property CancelSimulation As Boolean
        Get
            Return True
        End Get
        Set(value As Boolean)
        End Set
    End Property

    Public Overrides Function RunSimulation() As Boolean
        Return True
    End Function

    Friend Overrides Function BuildArray() As Boolean
        Return True
    End Function

    'Tries to formulate the data from the airway GO list on screen into the meshAirway structure
    'that is used in the simulation
    Friend Overrides Function CreateMeshStructure(Optional ByVal fixReverse As Boolean = True, Optional ByVal buildDens As Boolean = True, Optional ByVal ShowErrors As Boolean = True, Optional consolidateNodeStructue As Boolean = True) As Boolean
        Return True
    End Function

    Public Function EPANETAirSim() As Boolean
        Return True
    End Function


    Private Sub ClearFans()

    End Sub


    'Saves a bit of code to activate a branch of the ventilation network
    Private Sub ActivateBranch()

    End Sub
    'Sets up Epanet for airflow simulation including linking to the vent file
    'Gets the epanet networks and links rerady for simulation
    Private Sub Epanet2AirFlow()

    End Sub

    'Loops to find the maximum number of branches that can be connected to a
    'node in the vent file from the EPANET simulation
    Private Function MaxBranchesPerNode() As Integer
        Return 0
    End Function

    'Loops to find the maxiumum number of branches that can be connected to an epanet
    'node for the network
    Private Function MaxBranchesPerNodeE() As Integer
        Return 0
    End Function

    'Assigns values for roots bfs and djiksta
    Private Function FirstSeed() As Integer
        Return 0
    End Function

    'Traverses the vent file using bfs from the epanet search
    'This routine does not travel in the reverse direction
    Friend Function InitializeTrees() As Boolean
        Return True
    End Function

    Private Function TraverseTrees() As Boolean
        Return True
    End Function

    Private Sub ResetTrees()

    End Sub

    ''' <summary>
    ''' Both lists are ByRef, so the callee may replace either list object the caller holds.
    ''' </summary>
    Private Function MatchTrees(ByRef bfs As List(Of Integer), ByRef dijks As List(Of Integer)) As Boolean
        Return True
    End Function
    'Adds a link to the epawnet file
    Public Sub addCurve(i As Integer, airway As Airway)

    End Sub
    'Given two airways such as a fan and a duct it calculates
    Private Function resistanceFanDuct(R1 As Double, R2 As Double, v1 As Double, v2 As Double) As Double
        Return 0
    End Function
    'add an Airway from Ventsim to Epanet
    Public Sub addExtraLinksForFan(ByRef airway As Airway, iVent As Integer, iFan As Integer)

    End Sub

    'add a link from Ventsim to Epanet
    Public Sub addLink(ByRef airway As Airway, iVent As Integer)

    End Sub

    Private ReadOnly Property AirwayResistance(airway As Airway) As Double
        Get
            Return 0
        End Get
    End Property

    'Add a fan from Ventsim to Epanet
    Public Sub addFan(ByRef airway As Airway, iVent As Integer, iFan As Integer)

    End Sub
    'Deals with fixed prediscribed fans in Ventsim that obviously do not need 
    'to be simulated by Epanet
    Public Sub addFixedFan(ByRef airway As Airway, iVent As Integer, iFan As Integer)

    End Sub
    'Add a virtual nodes to be used between fans and ducts
    Public Sub addExtraNodes(ByRef airway As Airway, nodeIn As Integer,
                              nodeout As Integer, ByRef nodeInExtra As Integer,
                              ByRef nodeOutextra As Integer, iFan As Integer,
                              ByRef iconPos As Single)

    End Sub
    'Add a reservoir between fans and ducts so that epanet leaves enough room to
    'add pressure
    Public Sub addReservoir(ByRef airway As Airway, iVent As Integer)

    End Sub
    'Add information about epanet links with relevance to the vent file
    Public Sub addGeneralLinkInfo(ByRef newLink As epanet.Slink, ByRef airway As Airway, iVent As Integer)

    End Sub


    'Turns the virtual reservoir fan catcher off
    Private Sub turnOffReservoirFanCatcher(ByRef reservoir As Integer, ByRef outLink As Integer, ByRef tFlow As Double, ByRef tPres As Double)

    End Sub

    Private Sub turnOnReservoirFanCatcher(ByRef tFlow As Double, ByRef tPres As Double)

    End Sub

    Private Function DetectChangesToSimFile() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Every argument except flow and pressure is ByRef, so the caller's event index, airway,
    ''' indexes and running totals can all change.
    ''' </summary>
    Private Sub UpdateReservoirFanCatcher(ByRef iEvent As Integer, ByRef airway As Airway, ByRef iVent As Integer, ByRef iFan As Integer, flow As Double, pressure As Double, ByRef tFlow As Double, ByRef tPres As Double)

    End Sub

    Private Function activateFan(ByRef iEvent As Integer, ByRef airway As Airway, ByRef iVent As Integer, ByRef iFan As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' iNewLink and iMidNode are ByRef, so values set here flow back to the caller.
    ''' </summary>
    Private Sub ApplyEvent(ByRef iEvent As Integer, ByRef eventType As EPAEventType, ByRef airway As Airway, ByRef iVent As Integer, ByRef iFan As Integer, ByRef iNewLink As Integer, ByRef iMidNode As Integer)

    End Sub

    Public Function RunAirflowConfidenceSimulations() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Used in the airway confidence bound calculations
    ''' </summary>
    Public Sub randomizeR()
    End Sub

    ''' <summary>
    ''' Gets a standard normal distribution random number
    ''' </summary>
    Private Function GenerateStandardNormalRandom() As Double
        Return 0
    End Function

End Class

''' <summary>
''' Members are numbered 0 to 13 in declared order. Inserting or reordering members changes the
''' number behind any stored or compared value.
''' </summary>
Public Enum EPAEventType
    FanOn
    FanOff
    ReservoirRemove
    ReservoirActivate
    ReservoirDeactivate
    ReservoirReactivate
    Fix_Flow
    Fix_Pressure
    Open_Link
    Close_Link
    Activate_Fan
    Deactivate_Fan
    Simulate
    ReadFanCurves
End Enum

''' <summary>
''' Pairs an event type with the Int32 index of the airway it applies to.
''' </summary>
Public Class EPAEvent
    Public EventType As EPAEventType
    Public VentSimIndex As Int32
End Class
