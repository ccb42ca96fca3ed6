Imports WelbeTo

''' <summary>
''' The small dialogs: ShowInfo's title and text, and the wait animation that AppGlobals.SaveSettings
''' shows and hides.
''' </summary>
Public Class ShowInfoTests

    <Fact>
    Public Sub ShowInfoShowsTitleAndTextAndTheAnimationComesAndGoes()
        Dim shown As String() = Nothing
        Using info As New ShowInfo()
            Driving(Sub() info.ShowDialog("Referencias", "A: uno"),
                    Sub(f)
                        shown = {info.lblFormTitle.Text, info.txtInformation.Text}
                        f.Close()
                    End Sub)
        End Using
        Assert.Equal({"Referencias", "A: uno"}, shown)

        AppGlobals.SaveSettings(True, FilesApp.animated)
        Assert.True(Application.OpenForms.OfType(Of Animated)().Single().Visible)
        AppGlobals.SaveSettings(False, Nothing)
        Assert.Empty(Application.OpenForms.OfType(Of Animated)())
    End Sub

End Class
