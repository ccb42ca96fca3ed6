Imports System.IO
Imports WelbeTo

''' <summary>
''' The messages screen as Main's btnMensajes opens it for the broker: each exporter's messages from the
''' messages service, one row a message, filtered and saved as CSV.
''' </summary>
<Collection("Screens")>
Public Class MSGConsultaTests

    <Fact>
    Public Sub MessagesAreListedFilteredAndExported()
        Prepare("{""Mensajes"":[{""CUITDespachante"":""20111111112"",""Fecha"":""15/03/2024 10:00"",""Exportadores"":[" &
                "{""Exportador"":""30700000001"",""Observacion"":""REVISAR"",""Informacion"":[""FALTA FACTURA"",""PERMISO VENCIDO""]}," &
                "{""Exportador"":""30700000002"",""Observacion"":"""",""Informacion"":[""SIN NOVEDAD""]}]}]}")
        Using screen As New MSGConsulta(ConsDeclarationsTests.Desp)
            Assert.Empty(Driving(Sub() screen.Show()))
            Assert.Equal("15/03/2024 10:00", screen.lblFechaCall.Text)
            Assert.Equal({"30700000001 FALTA FACTURA REVISAR", "30700000001 PERMISO VENCIDO REVISAR", "30700000002 SIN NOVEDAD "},
                         screen.lvMSG.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join(" ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))))

            screen.txtFilter.Text = "VENCIDO"
            Assert.Equal({"PERMISO VENCIDO"}, screen.lvMSG.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))

            Dim csv = Path.GetTempFileName() & ".csv"
            Driving(Sub() screen.btnExport.PerformClick(), SaveAs(csv))
            Assert.Equal("30700000001;PERMISO VENCIDO;REVISAR", File.ReadAllLines(csv)(1))
            File.Delete(csv)
        End Using
    End Sub

    <Fact>
    Public Sub NoMessagesIsSaidAndTheScreenCloses()
        Prepare("{}")
        Using screen As New MSGConsulta(ConsDeclarationsTests.Desp)
            Assert.Equal({"No se encontraron mensajes"}, Driving(Sub() screen.Show()))
        End Using
    End Sub

End Class
