Imports SharpDX.Direct3D9

Imports System.Drawing
''' <summary>
''' This class is not exposed to the user, but rather exists to facilitate the definition
''' of custom icons for later use.  At the moment it is designed to handle GIF images which
''' by definition are a collection of images encoded into one file.  In principle, these should
''' be playable at a particular speed within ChasmReview
''' </summary>
Public Class IconPicture
    ''' <summary>
    ''' Neither list is created here, so both stay Nothing until the owner assigns them. The class
    ''' itself never loads or converts images.
    ''' </summary>
    Public Images As List(Of Image)
    Public iconTextures As List(Of Texture)
    Private _mName As String
    Public Property Name As String
        Get
            Return _mName
        End Get
        Set(value As String)
            _mName = value
        End Set
    End Property
    Private _mAnimationSpeed As Single
    Public Property AnimationSpeed As Single
        Get
            Return _mAnimationSpeed
        End Get
        Set(value As Single)
            _mAnimationSpeed = value
        End Set
    End Property
    Private _mCustomIcon As Boolean
    Public Property CustomIcon As Boolean
        Get
            Return _mCustomIcon
        End Get
        Set(value As Boolean)
            _mCustomIcon = value
        End Set
    End Property
End Class
