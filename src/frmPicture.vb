''' <summary>
''' Shows the picture of the item that the exercise or exam has on screen.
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

    Private Sub frmPicture_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In the bottom right corner, away from the question and the answer.
        Me.Location = Screen.PrimaryScreen.WorkingArea.Location + Screen.PrimaryScreen.WorkingArea.Size - Me.Size
    End Sub

    Public Sub startDisplay()
        PictureBox1.Image = itemImage
        ' Kept above the exercise or exam window that shows the item, the one that holds the keyboard.
        If Me.Owner Is Nothing Then Me.Owner = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(window) window.ContainsFocus)
        Me.Show()
        ' Mono gives the shown window the keyboard; the control that held it takes it back.
        If Me.Owner IsNot Nothing AndAlso Me.Owner.ActiveControl IsNot Nothing Then Me.Owner.ActiveControl.Focus()
    End Sub

    ''' <summary>
    ''' Also called before any picture was shown and after the window that holds this one closed;
    ''' then there is nothing to hide.
    ''' </summary>
    Public Sub endDisplay()
        If Not Me.IsDisposed Then Me.Hide()
    End Sub

    ''' <summary>
    ''' The answer box of the window that shows the item keeps the focus.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property
End Class
