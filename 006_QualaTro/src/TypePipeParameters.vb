Imports System.Drawing
Imports System
Imports System.Math
Imports System.Runtime.CompilerServices


#Region "pipe structure"

#Region "pipe parameters structure to store movable airways geometric parameters in necessary resoulution"
''' <summary>
''' stores pipe, friction and boundary and leakages for object element
''' </summary>
''' <remarks></remarks>
Public Structure TypePipeParameters
    ''' <summary>
    ''' stores mechanical characteristics of object 
    ''' </summary>
    ''' <remarks></remarks>
    Dim materials As TypePipeGroups
    ''' <summary>
    ''' stores rectilinear shape of object
    ''' </summary>
    ''' <remarks></remarks>
    Dim pipe As TypePipeData
    ''' <summary>
    ''' stores cross sectional shape
    ''' </summary>
    ''' <remarks></remarks>
    Dim profiles As Profile
    ''' <summary>
    ''' stores distributed resistances over internal surface
    ''' </summary>
    ''' <remarks></remarks>
    Dim roughness As TypePipeAttribute
    ''' <summary>
    ''' stores rectilinear resistance factors between either end of cell object
    ''' </summary>
    ''' <remarks></remarks>
    Dim res As TypePipeAttribute
    ''' <summary>
    ''' stores surface openings and separations between cells
    ''' </summary>
    ''' <remarks></remarks>
    Dim losses As Type2WaysLosses
    ''' <summary>
    ''' stores surface openings with three cell interconnection
    ''' </summary>
    ''' <remarks></remarks>
    Dim losses3way As Type3WaysLosses
    ''' <summary>
    ''' stores valve operation
    ''' </summary>
    ''' <remarks></remarks>
    Dim valve As typeValve
    ''' <summary>
    ''' stores tank exit
    ''' </summary>
    ''' <remarks></remarks>
    Dim tankExit As typeTankExit
    ''' <summary>
    ''' stores spray tank and fittings
    ''' </summary>
    ''' <remarks></remarks>
    Dim spray As typeSprayNozzle
    ''' <summary>
    ''' stores overridding of uniform temperature through object
    ''' </summary>
    ''' <remarks></remarks>
    Dim channel As TypeChannel
    ''' <summary>
    ''' stores modification of cross sectional area fo object
    ''' </summary>
    ''' <remarks></remarks>
    Dim diamChange As TypeDiameterChange
    ''' <summary>
    ''' stores leakage from junctions either side of object
    ''' </summary>
    ''' <remarks></remarks>
    Dim leakage As TypePipeLeakage
    ''' <summary>
    ''' Icon of the chosen fitting. way picks the entry only for surface and three-way losses;
    ''' the other fittings hold one icon and ignore it.
    ''' </summary>
    Default Public Property Icon(ByVal type As typeFittingSelect, way As Integer) As Integer
        Get
            Select Case type
                Case typeFittingSelect.surfaceLoss : Return Me.losses.icon(way)
                Case typeFittingSelect.threeWayLoss : Return Me.losses3way.icon(way)
                Case typeFittingSelect.valve : Return Me.valve.icon
                Case typeFittingSelect.tankExit : Return Me.tankExit.icon
                Case typeFittingSelect.spray : Return Me.spray.icon
                ' -1 stands for a fitting type that keeps no icon in this structure.
                Case Else : Return -1
            End Select
        End Get
        Set(value As Integer)
            ' Unlisted types change nothing. The setter writes into this structure's own
            ' fields, so setting it on a copy leaves the original untouched.
            Select Case type
                Case typeFittingSelect.surfaceLoss : Me.losses.icon(way) = value
                Case typeFittingSelect.threeWayLoss : Me.losses3way.icon(way) = value
                Case typeFittingSelect.valve : Me.valve.icon = value
                Case typeFittingSelect.tankExit : Me.tankExit.icon = value
                Case typeFittingSelect.spray : Me.spray.icon = value
            End Select
        End Set
    End Property
End Structure
#End Region
#End Region
