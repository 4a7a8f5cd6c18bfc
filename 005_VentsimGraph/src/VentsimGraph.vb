' Models the ventilation network as a list of airways and a list of nodes. VentsimGraph's
' accessors index those lists directly without bounds or Nothing checks. Each Node stores its
' adjacency as entry and exit lists of NodeConnection pairs (airway, neighbouring node). Its query
' methods merge, filter, order or search those lists, and they always place entry connections
' before exit connections. getConnectingAirway searches exits before entries and reports the match
' as an airway index with a direction sign. Small structures carry airway-direction pairs, mesh
' loop data and distance/node pairs for a shortest-path search.
#Region "Imports"

#End Region

#Region "Enumerations"

''' <summary>
''' getConnectingAirway fills this with direction -1 for an exit-list match and 1 for an entry-list
''' match, and returns (-1, -1) when it finds no match.
''' </summary>
Public Structure typeAirwayDirection
    Public Index As Integer
    Public Direction As Integer
    Public Sub New(ind As Integer, dir As Integer)
        Index = ind
        Direction = dir
    End Sub

End Structure

Public Enum EnumAirwayClassification
    None
    ShotSection
End Enum

Public Enum EscapeType
    None
End Enum

Public Enum EscapeFrom
    None
End Enum

Public Enum enumMeshTypes
    None
End Enum

#End Region

#Region "Classes"

''' <summary>
''' The airway and node lists the path finder and escape destinations read. Callers fill them;
''' Airways(0) is unused and an airway slot left Nothing does not exist.
''' </summary>
Public Class VentsimGraph
    Public Airways As New List(Of GraphAirway)
    Public Nodes As New List(Of Node)
    ''' <summary>Airway numbers by list position, read by GetAirwaysListed.</summary>
    Public AirwaysListed As New List(Of Integer)

    Public Function GetAirwayListLength() As Integer
        Return Airways.Count
    End Function
    Public Function GetAirwayExists(ByVal i As Integer) As Boolean
        ' Only a Nothing slot gives False; an index at or beyond Count throws rather than
        ' returning False.
        Return Airways(i) IsNot Nothing
    End Function
    Public Function GetAirwayDeleted(ByVal i As Integer) As Boolean
        ' This dereferences the slot, so call GetAirwayExists first; a Nothing slot throws here.
        Return Airways(i).deleted
    End Function
    Public Function GetAirwayClassification(ByVal i As Integer) As EnumAirwayClassification
        Return Airways(i).classification
    End Function
    Public Function GetAirwaysListed(ByVal n As Integer) As Integer
        Return AirwaysListed(n)
    End Function
    Public Function GetNodeListLength() As Integer
        Return Nodes.Count
    End Function
    Public Function GetAirwayStartNode(ByVal i As Integer) As Integer
        Return Airways(i).startNode
    End Function
    Public Function GetAirwayEndNode(ByVal i As Integer) As Integer
        Return Airways(i).endNode
    End Function
End Class

''' <summary>
''' One airway of the graph.
''' </summary>
Public Class GraphAirway
    Public name As String
    Public actualRegulatorSet As Boolean
    Public actualRegulatorValue As Double
    Public deleted As Boolean
    Public classification As EnumAirwayClassification
    Public startNode As Integer
    Public endNode As Integer
End Class

Public Class typeNodeMeshStructure
End Class

Public Class typeAirwayMeshStructure
End Class

Public Class MeshLoops
    Public type As enumMeshTypes
    Public baseFlowIndex As typeAirwayDirection
    Public baseFlowAmount As Double
    Public surface As Boolean
    Public isFan As Boolean
    ''' <summary>
    ''' mesh is not created by the class and stays Nothing until a caller assigns a list.
    ''' </summary>
    Public mesh As List(Of typeAirwayDirection)
End Class

Public Class Node
    Implements ICloneable

    'An ordered list of airways that defines the graph of airways in the system
    '[airway number, node number, airway direction (1 = entry, -1 = exit)]
    Public _entrynodes As List(Of NodeConnection)
    ''' <summary>
    ''' The public fields and the entryNodes/exitNodes properties expose the same lists, so an
    ''' assignment through either is seen by both.
    ''' </summary>
    Public _exitNodes As List(Of NodeConnection)
    Public distance As Double
    Public connectedToExcluded As Boolean
    Public isDuct As Boolean
    Public excluded As Boolean
    Public include As Boolean
    Public wetbulb As Double
    Public drybulb As Double
    Public surface As Boolean
    Public itemConsidered As Boolean
    Public heatConsidered As Boolean
    Public textShow As Single
    Public meshPass As Integer
    Public meshPenalty As Double
    Public absolutePressure As Double
    Public barometricPressure As Double
    Public pressureDrop As Double
    Public balanced As Boolean
    Property entryNodes() As List(Of NodeConnection)
        Get
            Return _entrynodes
        End Get
        Set(ByVal value As List(Of NodeConnection))
            _entrynodes = value
        End Set
    End Property
    Property exitNodes() As List(Of NodeConnection)
        Get
            Return _exitNodes
        End Get
        Set(ByVal value As List(Of NodeConnection))
            _exitNodes = value
        End Set
    End Property

    Public fog As Double        'Smoke particles / m3
    ''' <summary>
    ''' A new list is built on each call, with entries first and then exits; changing it does not
    ''' change the node.
    ''' </summary>
    Public Function getConnectingNodes() As List(Of NodeConnection)
        Dim temp As New List(Of NodeConnection)
        temp.AddRange(entryNodes)
        temp.AddRange(exitNodes)
        Return temp
    End Function

    Public Function getExitPairsOut(Optional ByVal excludedAirway As Integer = -1, Optional ByVal nodeExcluded As BitArray = Nothing) As List(Of NodeConnection)
        ' The filter applies only when an airway is excluded; with the default -1, the node's own
        ' exitNodes list is returned, so adding to the result changes the node. When filtering,
        ' nodeExcluded must cover every neighbour index or the lookup throws.
        If excludedAirway <> -1 Then
            Return (From pair In exitNodes Where pair.airway <> excludedAirway AndAlso (Not nodeExcluded(pair.node))).ToList
        Else
            Return exitNodes
        End If
    End Function

    Public Function getExitPairsAll(ByVal excludedAirway As Integer, ByVal nodeExcluded As BitArray) As List(Of NodeConnection)
        ' Both entry and exit connections are returned, each filtered by airway and by the node
        ' mask, which must not be Nothing.
        Dim items = (From pair In entryNodes Where pair.airway <> excludedAirway AndAlso (Not nodeExcluded(pair.node))).ToList
        items.AddRange((From pair In exitNodes Where pair.airway <> excludedAirway AndAlso (Not nodeExcluded(pair.node))).ToList)
        Return items
    End Function

    Public Function Connections() As Integer
        Return entryNodes.Count + exitNodes.Count
    End Function

    Public Function ConnectedNode(ByVal queryNode As Integer) As Boolean
        Dim nodes = getConnectingNodes()
        Dim connected As Boolean = False
        For Each connection In nodes
            If connection.node = queryNode Then
                connected = True
                Exit For
            End If
        Next
        Return connected
    End Function

    Public Function getConnectingAirways() As List(Of Integer)
        Dim temp As New List(Of Integer)
        For Each pair In entryNodes
            temp.Add(pair.airway)
        Next
        For Each pair In exitNodes
            temp.Add(pair.airway)
        Next
        Return temp
    End Function

    Public Function getConnectingAirway(ByVal queryNode As Integer, Optional ByVal posOnly As Boolean = False) As typeAirwayDirection
        ' The first link to the node is taken when parallel airways join the two. A miss yields
        ' airway -1, so airway 0 is a real match.
        Dim item = (From pair In exitNodes Where pair.node = queryNode).DefaultIfEmpty(New NodeConnection(-1, -1)).First
        If item.airway <> -1 Then
            Return New typeAirwayDirection(item.airway, -1)
        End If
        ' With posOnly set, only the exit list is searched, so a node joined only through an entry
        ' link yields (-1, -1).
        If Not posOnly Then
            item = (From pair In entryNodes Where pair.node = queryNode).DefaultIfEmpty(New NodeConnection(-1, -1)).First
            If item.airway <> -1 Then
                Return New typeAirwayDirection(item.airway, 1)
            End If
        End If
        Return New typeAirwayDirection(-1, -1)
    End Function

    Public Function GetConnectedNodesUnordered() As NodeConnection()
        Dim items = getConnectingNodes()
        ' With no connections this declares arr(-1), which VB makes an empty array, so the result
        ' is never Nothing.
        Dim arr(items.Count - 1) As NodeConnection
        For i As Integer = 0 To items.Count - 1
            arr(i) = items(i)
        Next
        Return arr
    End Function

    Public Function GetConnectedNodesOrdered() As List(Of NodeConnection)
        Dim items As New List(Of NodeConnection)
        items.AddRange(entryNodes)
        items.AddRange(exitNodes)
        ' Order By is stable, so several links to the same node keep their entry-before-exit
        ' order.
        Dim newList = (From node1 In items Order By node1.node Ascending)
        Return newList.ToList
    End Function

    Public Function GetAllConnectedAirways() As Integer()
        Dim items = getConnectingAirways()
        Dim arr(items.Count - 1) As Integer
        For i As Integer = 0 To items.Count - 1
            arr(i) = items(i)
        Next
        Return arr
    End Function

    Public Function ConnectedToAirway(ByVal queryAirway As Integer) As Boolean
        ' The airway is matched in either list, so its direction does not matter here.
        Dim airways = getConnectingAirways()
        Dim connected As Boolean = False
        For Each connection In airways
            If connection = queryAirway Then
                connected = True
                Exit For
            End If
        Next
        Return connected
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copy As New Node
        ' Only the two connection lists are copied, into new lists; distance, flags, pressures and
        ' every other field take their defaults in the copy.
        copy.entryNodes = entryNodes.ToList
        copy.exitNodes = exitNodes.ToList
        Return copy
    End Function

    Public Sub New()
        ' Empty lists are created here so that the query methods work on a new node without
        ' Nothing checks.
        entryNodes = New List(Of NodeConnection)
        exitNodes = New List(Of NodeConnection)
    End Sub
    Public Sub New(ByVal node As Node)
        ' Same as Clone: only the adjacency lists are copied, and all other fields start at their
        ' defaults.
        entryNodes = node.entryNodes.ToList
        exitNodes = node.exitNodes.ToList
    End Sub
End Class

''' <summary>
''' NodeConnection is a value type, so copying a list of connections copies the pairs themselves.
''' </summary>
Public Structure NodeConnection
    Public airway As Integer
    Public node As Integer

    Public Sub New(ByVal _airway As Integer, ByVal _node As Integer)
        airway = _airway
        node = _node
    End Sub
End Structure


#End Region

#Region "Custom Types"

<Serializable()>
Public Structure point3ID
    Public index As Integer
    Public value As Double
    Public direction As Integer

    Public Sub New(ByVal _index As Integer, ByVal _value As Double, ByVal _direction As Integer)
        index = _index
        value = _value
        direction = _direction
    End Sub
End Structure
''' <summary>
''' It carries a distance and a node id but defines no ordering, so any queue that holds it must
''' compare graphDistance itself.
''' </summary>
Public Structure dykstraNode
    Public graphDistance As Double
    Public nodeID As Integer

    Public Sub New(ByVal distance As Double, ByVal node As Integer)
        graphDistance = distance
        nodeID = node
    End Sub
End Structure

#End Region
