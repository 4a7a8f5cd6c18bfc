Namespace SyraVio
''' <summary>
''' Extends the window message procedure so that clicks through this form are possible. Click through the form enables buttons to 
''' be push and menu items clicked without bringing focus onto the main window
''' </summary>
''' <remarks></remarks>
Public Class MenuStripEx
  Inherits MenuStrip


    ''' <summary>
    ''' The setters do not write these fields, and both getters return True, so both options always
    ''' read as enabled.
    ''' </summary>
    Private _clickThrough As Boolean
    Private _supressHighLighting As Boolean
    Public Property ClickThrough() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)


        End Set
    End Property

    Public Property SupressHighLighting() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)


        End Set
    End Property


    ''' <summary>
    ''' MyBase.WndProc is not called, so no message reaches the MenuStrip's own handling.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)


    End Sub
End Class
End Namespace
