''' <summary>
''' The menu's buttons of the screens that change a declaration's items, in the pattern of
''' Main.Menu.vb: ask for the IDDT, hide the menu, open the screen.
''' </summary>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub btnParticular_Click(sender As Object, e As EventArgs) Handles btnParticular.Click
        OpenForDeclaration(sender, Function(iddt) New IndividualLoad(iddt))
    End Sub

    Private Sub btnPlanilla_Click(sender As Object, e As EventArgs) Handles btnPlanilla.Click
        OpenForDeclaration(sender, Function(iddt) New UpdateCsv(iddt))
    End Sub

End Class
