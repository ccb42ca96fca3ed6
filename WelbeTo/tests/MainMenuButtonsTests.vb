''' <summary>
''' The menu's buttons that Main.MenuButtons.vb handles: each opens its screen as the others do, and the stop
''' button gives the menu back; the exit of the side menu asks first; the tray button hides the window.
''' </summary>
Partial Public Class MainMenuTests

    <Theory>
    <InlineData("btnPresentarLNA", "PresentLNA", "T17", Desp, "T17")>
    <InlineData("btnConsultaSimi", "MOASIMIs", "T17", Desp, "T17")>
    <InlineData("btnRatifyAuthoship", "RatifyAuthorship", "T17", Desp, "T17")>
    <InlineData("btnSIGEmbalaje", "SIGEmbalaje", "T17", Desp, "T17")>
    <InlineData("btnCruce", "ExportCrossing", "T17", Desp, "T17")>
    <InlineData("btnSubCuenta", "SubAccountMaria", "T17", Desp, Nothing)>
    <InlineData("btnValueSheet", "ValueSheet", "T17", Desp, "T17")>
    <InlineData("btnSharedResources", "SharedResources", "T17", Desp, "T17")>
    <InlineData("btnCod", "CertificateOfDigitalOrigin", "T17", Desp, Nothing)>
    <InlineData("btnReportes", "Exportable", Iddt, Iddt, Nothing)>
    <InlineData("btnProfile", "ShowProfilesForm", Nothing, Nothing, Nothing)>
    <InlineData("btnOpciones", "OptionsForm", Nothing, Nothing, Nothing)>
    <InlineData("btnToken", "AFIPToken", Nothing, Nothing, Nothing)>
    Public Sub Main3ButtonOpensItsScreenAndStopGivesMenuBack(button As String, screen As String, input As String, first As String, second As String)
        ButtonOpensItsScreenWithItsArguments(button, screen, input, first, second)
        main.btnDetener.PerformClick()
        Assert.True(main.btnAVC.Enabled)
        Assert.False(main.btnDetener.Visible)
    End Sub

    <Fact>
    Public Sub SalirAsksFirstAndTrayHides()
        Assert.Equal({WelbeTo.Resources.Language.QuestExit}, Driving(Sub() main.btnSalir.PerformClick(), answer:=DialogResult.No))
        Assert.True(main.Visible)
        main.btnMinimizeToTray.PerformClick()
        Assert.False(main.Visible)
        Assert.True(main.NotifyIcon1.Visible)
    End Sub

End Class
