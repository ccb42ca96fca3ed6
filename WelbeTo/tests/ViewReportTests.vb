Imports WelbeTo
Imports R = WelbeTo.My.Resources.Resources

''' <summary>
''' The declarations report as Main's btnInfo opens it for the broker and office: the declarations of
''' the SIM database, valid and invalid apart; deleting the invalid ones needs a supervisor.
''' </summary>
<Collection("Screens")>
Public Class ViewReportTests
    Implements IDisposable

    Private Const Valid As String = "16T17IC04000001A", Invalid As String = "16T17IC04000002B"
    Private ReadOnly screen As ViewReport

    Public Sub New()
        Prepare("{}")
        Sim("DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "DELETE FROM ART WHERE IDDT LIKE '16T17%'", "DELETE FROM DDT WHERE IDDT LIKE '16T17%'",
            "INSERT INTO DDT (IDDT, IEXT, CDDTAGR, CDDTBUR, LDDTNOMIOE, LDDTNOMFOD, CDDTSTUSGG, CDDTSTUBUL, CDDTSTUDEV, DDDTOFICIA) VALUES " &
            $"('{Valid}', 'E1', 'T17AGR', 'T17', '2011', 'IMPO UNO', 'C', 'C', 'C', '2024-03-15'), ('{Invalid}', 'E2', 'T17AGR', 'T17', '2022', 'IMPO DOS', 'C', 'C', 'C', '2024-03-10')",
            $"INSERT INTO ART (NART, NARTEXT, IDDT, CARTETA, CARTSTUDEV) VALUES ('0001', '0001', '{Valid}', 'M', 'C'), ('0001', '0001', '{Invalid}', 'I', 'I')")
        screen = New ViewReport("T17AGR", "T17")
        Driving(Sub() screen.Show())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RegistryConfig.SaveValue(RegistryConfig.RegistrySection.General, "Rol", "")
        screen.Dispose()
    End Sub

    Private Function Delete(role As String) As List(Of String)
        RegistryConfig.SaveValue(RegistryConfig.RegistrySection.General, "Rol", role)
        Return Driving(Sub() screen.btnBorrar.PerformClick())
    End Function

    <Fact>
    Public Sub DeclarationsAreSplitAndOnlyASupervisorDeletesTheInvalid()
        Assert.Equal({Valid}, screen.lvDeclarationVal.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
        Dim row = screen.lvDeclarationInVal.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal({Invalid, "0001"}, {row.SubItems(2).Text, row.SubItems(9).Text})

        Assert.Equal({R.NoneItemSelected}, Delete("Supervisor"))
        row.Checked = True
        Assert.Equal({"Su rol no le permite realizar esta acción."}, Delete("Operador"))
        Assert.Equal({R.DeleteMsg, R.SuccessMsg}, Delete("Supervisor"))
        Assert.Empty(screen.lvDeclarationInVal.Items)
        Assert.Empty(New DraftReader.Database(Connection, Nothing).QueryDB(Of DraftReader.DDT)($"SELECT * FROM DDT WHERE IDDT = '{Invalid}'"))
    End Sub

    <Fact>
    Public Sub DeletingWhileFilteredKeepsTheInvalidOnesFilteredOut()
        Const Other As String = "16T17IC04000003C"
        Sim("INSERT INTO DDT (IDDT, IEXT, CDDTAGR, CDDTBUR, LDDTNOMIOE, LDDTNOMFOD, CDDTSTUSGG, CDDTSTUBUL, CDDTSTUDEV, DDDTOFICIA) VALUES " &
            $"('{Other}', 'E3', 'T17AGR', 'T17', '2033', 'IMPO TRES', 'C', 'C', 'C', '2024-03-10')")
        Using report As New ViewReport("T17AGR", "T17")
            Driving(Sub() report.Show())
            report.txtFilterInValid.Text = Invalid
            report.lvDeclarationInVal.Items(0).Checked = True
            RegistryConfig.SaveValue(RegistryConfig.RegistrySection.General, "Rol", "Supervisor")
            Assert.Equal({R.DeleteMsg, R.SuccessMsg}, Driving(Sub() report.btnBorrar.PerformClick()))
            report.txtFilterInValid.Text = ""
            Assert.Equal({Other}, report.lvDeclarationInVal.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
        End Using
    End Sub

End Class
