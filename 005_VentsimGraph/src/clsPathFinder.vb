Imports QualaTro
Imports VentsimGraph.ExtensionMethods
Public Class clsPathFinder

#Region "Variables"


    ''' <summary>
    ''' Every airway and node lookup in this class goes through this graph, so all airway and node
    ''' numbers used here are indices into its lists.
    ''' </summary>
    Private parent As VentsimGraph
    Private StandardDeviation As List(Of Integer)
    Private AverageAbsoluteDeviation As List(Of Integer)
    Private PartiallySorted As Boolean()
    Private Sorted As Boolean()
    Private lastInserted As Integer
    Public penaltyTraveled As Double

    ''' <summary>
    ''' A global array of nodes. Uses Vertex V = < node, index, lowlink, onStack >. If a node is excluded, node = 0
    ''' </summary>
    ''' 
    Public meshNodes As typeNodeMeshStructure()
    ''' <summary>
    '''  A global array of airways.
    ''' </summary>
    ''' 
    Public airwayList As typeAirwayMeshStructure()
    ''' <summary>
    ''' A list of anything that is to be excluded from the Path BlockList. 
    ''' Makes searching for valid airways able to be carried out by conditional LINQ Statements
    ''' </summary>
    ''' 
    Public exclusionList As List(Of Integer)

#End Region

#Region "Path Functions"
    ''' <summary>
    ''' ByRef has no effect here: the finder stores a reference to the same graph object, so later
    ''' changes to the graph are seen by the finder.
    ''' </summary>
    Sub New(ByRef graph As VentsimGraph)
        parent = graph
    End Sub

#End Region

#Region "Path Sourcing"

#End Region

#Region "Get Path Connections"

    ''' <summary>
    ''' Creates a subset of the parent's main list of AIRWAYS.
    ''' Adds the valid airways to this list.
    ''' - All shot sections that exist and is not blocked.
    ''' - If zero or negative quantity airflow. This includes bag vents, coaling routes etc. This is in 
    ''' </summary>
    ''' <returns></returns>
    ''' 
    Public Function FindValidAirways(Optional deadAirwaysOnly As Boolean = False) As List(Of Integer)
        Dim numAirway As Integer
        ' Candidates are indices 1 to GetAirwayListLength - 1, so index 0 is never returned. For
        ' example, a length of 5 gives 1, 2, 3 and 4. A length of 0 asks Range for a count of -1,
        ' which throws ArgumentOutOfRangeException.
        Dim validIndices As List(Of Integer)
        ' Non-status Modifying Functions
        validIndices = Enumerable.Range(1, parent.GetAirwayListLength - 1).
            Where(Function(a) parent.GetAirwayExists(a) AndAlso Not parent.GetAirwayDeleted(a)).ToList()
        ' Only shot-section airways are dropped here. Airways of every other classification stay
        ' in the list.
        If deadAirwaysOnly Then
            validIndices = validIndices.Where(Function(i) Not parent.GetAirwayClassification(i) = EnumAirwayClassification.ShotSection).ToList()
        End If

        ' exclusionList must be assigned before this call, because For Each over Nothing throws
        ' NullReferenceException. Each entry is matched by the airway number GetAirwaysListed
        ' returns for it, not by the entry value itself. An entry whose airway is already out of
        ' the list changes nothing.
        For Each n In exclusionList
            numAirway = parent.GetAirwaysListed(n)
            ' The candidates come from Range and hold no duplicates, so one Remove takes the
            ' airway out completely.
            If validIndices.Contains(numAirway) Then validIndices.Remove(numAirway)
        Next
        ' The result keeps the ascending order from Range, even after removals.
        Return validIndices
    End Function


#End Region

#Region "Create Path Setup if Path Method is Least Resistance"
    ''' <summary>
    ''' Gets the nodes that adjacent to this airway and returns them as two entities, with
    ''' the purpose of giving them to the Multi-Directional and Tree Search Methods
    ''' </summary>
    ''' <param name="typeOfPath">The method used to initialise the source and destination airway list for the path</param>
    ''' <returns></returns>
    ''' 
    Public Function CreateResistanceOnlyList(typeOfPath As EnumTypePath, Optional airway1 As Integer = 0, Optional airway2 As Integer = 0) As Boolean

        Dim n As Integer, meshCreate As MeshLoops, nodeCount As Integer
        CreateResistanceMeshList()
        Return True
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="airway1"></param>
    ''' <param name="airway2"></param>
    ''' 
    Public Sub CreateCriticalPathWeights(airway1 As Integer, airway2 As Integer)
    End Sub


    ''' <summary>
    ''' PathSourceArray
    ''' Returns an array of boolean values describing pathways which lead away from this airway that was selected.
    ''' It essentially returns ways not to go (Which are actually the same ways the airflow would travel).
    ''' </summary>
    ''' <param name="airway">The number of the airway the user has selected</param>
    ''' <returns></returns>
    ''' 
    Public Function PathSourceArray(airway As Integer) As Boolean()

        Dim n1 As Integer, n2 As Integer, cc As Double, nodeSource As Integer,
        isSource As Boolean(), ventDirectionPositive As Double, isZero As Boolean
        ' VB array bounds give indices 0 to GetNodeListLength, so node numbers can index the array
        ' directly. For example, a node count of 10 gives 11 slots.
        isSource = New Boolean(parent.GetNodeListLength) {}
        n1 = parent.GetAirwayStartNode(airway)
        n2 = parent.GetAirwayEndNode(airway)
        GetNodeCCSign()

        ' Each call replaces meshNodes with a new array of the same size as isSource. Anything
        ' stored in it by earlier calls is discarded.
        meshNodes = New typeNodeMeshStructure(parent.GetNodeListLength) {}

        Return isSource
    End Function

#End Region

    Private Sub GetNodeCCSign()

    End Sub

#Region "Path Finder"

    ''' <summary>
    ''' 
    ''' Subroutine Arguments
    ''' The starting airway No.
    ''' the start nodes of a multiple direction Path, So Start1 and Start2
    ''' start1, & start2
    ''' Start3 And start4
    ''' The end nodes of a multiple direction Path, end1 And end2
    ''' end1, End2
    ''' END3, and end4
    ''' A boolean value to tell if the path is One directional Or Bi directional
    ''' isBi
    ''' An Array Of boolean values that will tell us which parts of the graph we
    ''' can Search For values
    ''' PathSource
    ''' Arrays that we will use To Store values For the Path. A 2d path is of the
    ''' form. {Path1{1,2,3},Path{4,5,6}}
    ''' Path1, path2
    ''' an integer that tells us the number of airways in the graph
    ''' end Function
    '''
    ''' </summary>
    ''' <param name="airway1"></param>
    ''' <param name="airway2"></param>
    ''' <param name="graphDistance"></param>
    ''' <param name="directed"></param>
    ''' <param name="leastPath"></param>
    ''' <param name="tolerance"></param>
    ''' <param name="maxLength"></param>
    ''' <returns></returns>
    ''' 
    Public Function GetSplitPath(airway1 As Integer, airway2 As Integer, graphDistance() As Single, directed As Boolean, leastPath As Boolean, tolerance As Single, Optional maxLength As Double = 0) As List(Of Integer)

        Dim aNo As Integer, path1 As List(Of List(Of Integer)), source1 As List(Of Integer), end1 As List(Of Integer), i As Integer
        Dim pathsource As Boolean(), loop1 As Integer, graph As Single()
        Dim numAirways As Integer
        ' numAirways is GetAirwayListLength, which includes the unused index 0.
        numAirways = parent.GetAirwayListLength
        Dim direction As Boolean

        'Creates a shortest path
        pathsource = New Boolean(parent.GetNodeListLength) {}
        direction = directed
        direction = False
        ' The airways are wrapped in one-element lists so that the list overload of
        ' ShortestPathAlgorithm is chosen, because it accepts several destination airways.
        source1 = {airway1}.ToList()
        end1 = {airway2}.ToList()
        path1 = ShortestPathAlgorithm(airway1, end1, graph)

        Return Nothing
    End Function

    ''' <summary>
    ''' Called by the class when we observe that airway2 has not yet been ruled out as a viable solution, and inside of the function IsSinglePath()
    ''' Attempts to create a cyclical path for integration between this airway and another designated airway.
    ''' In the case of the Critical Path Functions (splitting airways and the mesh for the modified airways) this airway won't have two directions of travel so track it here first
    ''' </summary>
    ''' <param name="nodeExit"></param>
    ''' <param name="airwayNo1"></param>
    ''' <param name="airwayNo2"></param>
    ''' <returns></returns>
    ''' 
    Public Function HCCreateMesh(nodeExit As Integer, nodeEntry As Integer, airwayNo1 As Integer, airwayNo2 As Integer, Optional ignorePrevious As Boolean = False) As MeshLoops
        Return Nothing
    End Function

    ''' <summary>
    ''' Determines if two airways form a part of a disconnected part (sometimes three or more) of a mesh
    ''' </summary>
    ''' <param name="node1"></param>
    ''' <param name="node2"></param>
    ''' <param name="airwayNo"></param>
    ''' 
    Public Function CriticalPathInitialiser(node1 As Integer, node2 As Integer, airwayNo As Integer, airwayNo2 As Integer) As MeshLoops

        Return Nothing
    End Function

    ''' <summary>
    ''' Performs Kruskal's MST Algorithm
    ''' https://en.wikipedia.org/wiki/Kruskal%27s_algorithm
    ''' NAME: KruskalMST(G)
    ''' INPUT PARAMETERS: A graph G = <V, E>
    ''' OUTPUT PARAMETERS: None
    ''' Auxiliary Parameters and Variables:
    ''' *Uses PurgeArray
    ''' *Uses Bubble Sort
    ''' *Uses riffle
    ''' 1. Set set(i) = i + 1 for all  i
    ''' 2. Use PurgeArray to generate list Flat by removing duplicates from the array G.E
    ''' 3. Sort the list Flat in increasing order of the weights.
    ''' 4. FOR i = 1 TO  Flat.Length
    ''' 5. IF set(Flat(i).node1 <> set (Flat(i).node2) THEN
    ''' 6. Connect node1 to node2
    ''' 7. Set  = set (Flat(i).node1) riffle set(flat(i).node2, max(flat(i).node1, flat(i).node2)   
    ''' </summary>
    ''' <remarks></remarks>
    ''' 
    Public Function KruskalCriticalPath() As Boolean
        Return True
    End Function


    Public Sub CreateResistanceMeshList()

    End Sub

    ''' <summary>
    ''' Uses Tree Search to find the shortest path between two points
    ''' </summary>
    ''' <param name="startAirway"></param>
    ''' <param name="endAirway"></param>
    ''' <returns></returns>
    ''' 
    Public Function ShortestPathAlgorithm(startAirway As Integer, endAirway As Integer, ByRef graph As Single()) As List(Of List(Of Integer))
        Return Nothing
    End Function

    ''' <summary>
    ''' Uses Tree Search to find the shortest path between two points
    ''' </summary>
    ''' <param name="startAirway"></param>
    ''' <param name="endAirway"></param>
    ''' <param name="graph"></param>
    ''' <returns></returns>
    ''' 
    Public Function ShortestPathAlgorithm(startAirway As Integer, endAirway As List(Of Integer), ByRef graph As Single()) As List(Of List(Of Integer))

        Return Nothing
    End Function

#End Region

    ''' <summary>
    ''' State of one step in a path search: where it is, how it got there, and its cost and
    ''' estimate.
    ''' </summary>
    Private Class PathSearchState
        Public NodeIndex As Integer
        Public AirwayIndex As Integer
        Public StepCount As Integer
        Public Generation As Integer
        Public Cost As Double
        Public Heuristic As Double
    End Class

    ''' <summary>
    ''' Working arrays for one mesh. The EdgeStarts, EdgeTargets and EdgeWeights arrays are read
    ''' together by index.
    ''' </summary>
    Private Class MeshWorkspace
        Public NodeCount As Integer
        Public NodeIds As Integer()
        Public EdgeStarts As Integer()
        Public EdgeTargets As Integer()
        Public EdgeWeights As Integer()
        Public TotalResistance As Double
        Public LoopCount As Integer

        Public Sub New(i As Integer)
        End Sub
    End Class

End Class
