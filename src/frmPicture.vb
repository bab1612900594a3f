''' <summary>
''' Shows the picture of the item that the exercise or exam has on screen, without taking the focus
''' from the answer box.
''' </summary>
Public Class frmPicture
    Private itemImage As Image

    ''' <summary>
    ''' The callers may dispose the image right after startDisplay, so the window keeps its own copy.
    ''' </summary>
    Public WriteOnly Property picImage As Image
        Set(value As Image)
            itemImage = New Bitmap(value)
        End Set
    End Property

    Public Sub startDisplay()
        PictureBox1.Image = itemImage
        Me.Show()
    End Sub

    ''' <summary>
    ''' Also called before any picture was shown and after the window that holds this one closed;
    ''' then there is nothing to hide.
    ''' </summary>
    Public Sub endDisplay()
        If Not Me.IsDisposed Then Me.Hide()
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property
End Class
