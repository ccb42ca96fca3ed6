Imports System.IO
Imports WelbeTo
Imports R = WelbeTo.My.Resources.Resources

''' <summary>
''' The load notices screen (AVC) as Main's btnAVC opens it for the broker and office: the offices come
''' from BUR of the SIM database, the declaration from the picker and the declarations service.
''' </summary>
<Collection("Screens")>
Public Class AVCTests
    Implements IDisposable

    Private ReadOnly screen As AVC

    Public Sub New()
        Prepare(ConsDeclarationsTests.Declarations())
        Sim("DELETE FROM BUR WHERE CBUR IN ('T08', 'T09')",
            "INSERT INTO BUR VALUES ('T08', 'ADUANA OCHO', '2000-01-01', '2100-01-01'), ('T09', 'ADUANA VENCIDA', '2000-01-01', '2010-01-01')",
            "DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')")
        screen = New AVC(ConsDeclarationsTests.Desp, "T08")
        screen.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        screen.Dispose()
    End Sub

    <Fact>
    Public Sub RegisteredNoticeIsListedExportedAndStopped()
        ' Only the offices in effect on the operation date; the one given is chosen.
        Dim offices = screen.cboAduana.Items.Cast(Of Object)().Select(Function(i) CStr(i.Value)).ToList()
        Assert.Contains("T08 ADUANA OCHO", offices)
        Assert.DoesNotContain("T09 ADUANA VENCIDA", offices)
        Assert.Equal("T08", screen.cboAduana.SelectedValue)

        Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(0))
        Assert.Equal("24T08IC04000001A", screen.txtIDDT.Text)
        Assert.Equal("30700000001", screen.txtImpoCuit.Text)
        Assert.Equal("AV. SIEMPRE VIVA", screen.txtCalle.Text)

        Assert.Equal({R.Pregunta_Aceptar, String.Format(R.ConsultaExitosaAVC, "1")}, Driving(Sub() screen.btnAceptar.PerformClick()))
        Assert.Contains($"""FechaAvisoCarga"": ""{Today.AddDays(1):dd/MM/yyyy}""", Kept())

        screen.TabControl1.SelectedTab = screen.TabPage2
        Dim row = screen.lvAVC.Items.Cast(Of ListViewItem)().Single()
        Assert.Equal({"24T08IC04000001A", "30700000001", "1", "AV. SIEMPRE VIVA"}, {row.Text, row.SubItems(1).Text, row.SubItems(7).Text, row.SubItems(9).Text})

        Dim csv = Path.GetTempFileName() & ".csv"
        Driving(Sub() screen.btnExport.PerformClick(), SaveAs(csv))
        Dim lines = File.ReadAllLines(csv)
        Assert.StartsWith(R.Fecha2 & ";", lines(0))
        Assert.StartsWith("24T08IC04000001A;30700000001;", lines(1))
        File.Delete(csv)

        row.Checked = True
        Assert.Equal({R.Pregunta_DetenerAviso, R.ConsultaExitosa}, Driving(Sub() screen.btnStop.PerformClick()))
        screen.TabControl1.SelectedTab = screen.TabPage1
        Assert.Equal({R.NoHayAvisosDeCargaActivos}, Driving(Sub() screen.TabControl1.SelectedTab = screen.TabPage2))
    End Sub

    <Fact>
    Public Sub EmptyAddressOrDateBeforeTodayIsRefused()
        Driving(Sub() screen.btnIDDT.PerformClick(), ConsDeclarationsTests.Pick(1))
        Assert.Equal("24T08IC04000002B", screen.txtIDDT.Text)
        Assert.Equal("", screen.txtCalle.Text)

        Assert.Empty(Driving(Sub() screen.btnAceptar.PerformClick()))
        Assert.Equal(R.ErrCalle, screen.TextboxValidator1.ErrorProvider.GetError(screen.txtCalle))

        ' The notice date starts tomorrow and can't go before today.
        Assert.Equal(Today.AddDays(1), screen.dtpFAvc.Value.Date)
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() screen.dtpFAvc.Value = Today.AddDays(-1))
        Assert.DoesNotContain("registrarAVC", Kept())
    End Sub

End Class
