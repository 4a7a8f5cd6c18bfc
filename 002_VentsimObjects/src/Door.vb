Imports SharpDX

''' <summary>
''' Plain data holder with no validation, so sizes and LinearPosition accept zero or negative
''' values. LinearPosition is measured along the Conduit from its start, separately from the
''' LineStart point.
''' </summary>
Public Class Door
	''' <summary> The number of the Conduit the Door belongs to </summary>
	Public Property Conduit() As Integer
	''' <summary> The number of the Room this Door enters </summary>
	Public Property EntryRoom() As Integer
	''' <summary> The number of the Room this Door exits </summary>
	Public Property ExitRoom() As Integer
	''' <summary> The width of the Door in meters </summary>
	Public Property Width() As Single
	''' <summary> The height of the Door in meters </summary>
	Public Property Height() As Single
	''' <summary> The length of the Door in meters </summary>
	Public Property Length() As Single

	''' <summary> The x,y,z coordinates of the start of the Door </summary>
	Public Property LineStart() As Vector3
	''' <summary> The unit vector x,y,z direction of the Door orientation </summary>
	Public Property LineVector() As Vector3
	' - Valid from VentSim version 5.5.15

	''' <summary> The length of the fixed length part of the Door </summary>
	Public Property WallLength() As Single
	' - end 5.5.15

	''' <summary> The linear position of the Door in meters, from the Conduit start point </summary>
	Public Property LinearPosition() As Single
End Class
