''' <summary>
''' On load, places the form near the primary screen's bottom-right corner, 20 pixels from the right
''' and 70 from the bottom, and keeps it topmost.
''' </summary>
Public Class Animated

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    Private Sub Animated_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Me.Location = New Point((Screen.PrimaryScreen.Bounds.Right - Me.Width - 20), (Screen.PrimaryScreen.Bounds.Bottom - Me.Height - 70))
        Me.TopMost = True
    End Sub
End Class
