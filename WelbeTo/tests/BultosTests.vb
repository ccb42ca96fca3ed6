Imports WelbeTo
Imports R = WelbeTo.My.Resources.Resources

''' <summary>
''' The transport documents screen (Bultos) as Main's btnBUL opens it for the broker and office: the
''' documents of the BUL service, the offices (BUR) and origins (POR, CIE) of the SIM database.
''' </summary>
<Collection("Screens")>
Public Class BultosTests
    Implements IDisposable

    Private ReadOnly screen As Bultos
    Private ReadOnly opening As List(Of String)

    Public Sub New()
        Prepare("{}")
        Sim("DELETE FROM BUR WHERE CBUR = 'T08'", "INSERT INTO BUR VALUES ('T08', 'ADUANA OCHO', '2000-01-01', '2100-01-01')",
            "DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "DELETE FROM POR WHERE CPOR LIKE 'T8%'", "INSERT INTO POR VALUES ('T8P', 'PAIS OCHO', '2000-01-01', '2100-01-01'), ('T8X', 'PAIS VENCIDO', '2000-01-01', '2010-01-01')",
            "DELETE FROM CIE WHERE CCIE LIKE 'T8%'", "INSERT INTO CIE VALUES ('T8C', 'CIUDAD OCHO')")
        screen = New Bultos(ConsDeclarationsTests.Desp, "T08")
        opening = Driving(Sub() screen.Show())
        WaitFor(Function() screen.cboDocumento.Items.Count > 0 AndAlso screen.cboAduana.Items.Count > 0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    Private Function Register(number As String) As List(Of String)
        screen.cboDocumento.SelectedValue = "T8P"
        screen.txtNumero.Text = number
        screen.txtMani.Text = "24T08MANI000001X"
        Return Driving(Sub() screen.btnAceptar.PerformClick())
    End Function

    <Fact>
    Public Sub RegisteredDocumentIsListedUpdatedAndStopped()
        Assert.Equal({R.MSJ_PRECARGARDOCUMENTOS}, opening)
        Assert.Equal({"T8P - PAIS OCHO", "T8C - CIUDAD OCHO"}, screen.cboDocumento.Items.Cast(Of Tuple(Of String, String))().Where(Function(t) t.Item1.StartsWith("T8")).Select(Function(t) t.Item2))
        Assert.Equal("T08", screen.cboAduana.SelectedValue)

        Assert.Equal({R.MSJ_PRECARGARDOCUMENTOS, R.MSJ_BUL_AGREGADO}, Register("HBL0001"))
        Dim row = screen.lvBUL.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal({"T8P", "HBL0001", "24T08MANI000001X", "", "T08"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(5).Select(Function(s) s.Text))
        Assert.Equal("", row.SubItems(7).Text)

        row.Checked = True
        Assert.Equal({R.MSJ_ELIMINARBUL, R.MSJ_BULS_ELIMINADOS}, Driving(Sub() screen.btnActualizarBUL.PerformClick()))
        row = screen.lvBUL.Items.Cast(Of ListViewItem)().Single()
        Assert.NotEqual("", row.SubItems(7).Text)

        row.Checked = True
        Assert.Equal({R.MSJ_PARARBULTOS, R.MSJ_PROCESANDO}, Driving(Sub() screen.btnStop.PerformClick()))
        Assert.Empty(New BULService().ConsultarBultos(ConsDeclarationsTests.Desp))
        Assert.Empty(screen.lvBUL.Items)
    End Sub

    <Fact>
    Public Sub MissingNumberOrSeveralCheckedAreRefused()
        Assert.Empty(Register(""))
        Assert.Equal(WelbeTo.ValidatorStrings.RequiredField(R.PrefijoAeropuerto), screen.TextboxValidator1.ErrorProvider.GetError(screen.txtNumero))

        Register("HBL0001")
        Register("HBL0002")
        screen.lvBUL.Items.Cast(Of ListViewItem)().ToList().ForEach(Sub(i) i.Checked = True)
        Assert.Equal({R.MSJ_SELECCIONARBULEXISTENTES}, Driving(Sub() screen.btnActualizarBUL.PerformClick()))
        Assert.DoesNotContain("BUL/actualizar", Kept())
    End Sub

End Class
