Imports WelbeTo
Imports R = WelbeTo.My.Resources.Resources

''' <summary>
''' The declarations picker (a.root) as AVC and the other screens open it: it lists the broker's
''' declarations of the office from the declarations service and hands back the one picked.
''' </summary>
<Collection("Screens")>
Public Class ConsDeclarationsTests

    Friend Const Desp As String = "20111111112"

    ''' <summary>Two declarations of the broker at office T08 (the newer with an address) and one at T99.</summary>
    Friend Shared Function Declarations() As String
        Dim d = Function(id As String, office As String, days As Integer, more As String) $"{{""Declaracion"":""{id}"",""CUITDespachante"":""{Desp}"",""Aduana"":""{office}"",""Importador"":""IMPORTADORA OCHO"",""CuitImportador"":""30700000001"",""DescImportador"":""IMPORTADORA OCHO SA"",""Deposito"":""1234"",""DescDeposito"":""DEPOSITO FISCAL"",""FechaOficializacion"":""{Today.AddDays(-days):yyyy-MM-dd}"",""Estado"":""OFIC"",""Canal"":""V"",""ETADDT"":""OFIC"",""TotalaPagar"":""1500.5"",""TotalaGarantizar"":""0""{more}}}"
        Return "{""Declaraciones"":[" & d("24T08IC04000001A", "T08", 2, ",""Calle"":""AV. SIEMPRE VIVA"",""NroPuerta"":""742"",""Localidad"":""CABA"",""Telefono"":""1145678900""") & "," &
            d("24T08IC04000002B", "T08", 10, "") & "," & d("24T99IC04000003C", "T99", 1, "") & "]}"
    End Function

    ''' <summary>Asks the declarations of the last month and picks the row given.</summary>
    Friend Shared Function Pick(row As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim picker = CType(f, ConsDeclarations)
                   picker.dtpFDesde.Value = Today.AddDays(-30)
                   picker.btnConsultar.PerformClick()
                   picker.lvDec.Items(row).Selected = True
                   picker.btnSeleccionar.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub PickingReturnsTheChosenDeclarationOfTheBrokerAtTheOffice()
        Prepare(Declarations())
        Using picker As New ConsDeclarations()
            Dim texts = Driving(Sub() picker.ShowDialog("T08", Desp, "Elegida {0}", False), Pick(1))

            ' Newest first; the other office's declaration is not listed.
            Assert.Equal({"24T08IC04000001A", "24T08IC04000002B"}, picker.lvDec.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            Assert.Equal("1.500,50", picker.lvDec.Items(0).SubItems(5).Text)
            Assert.Equal({"Elegida 24T08IC04000002B"}, texts)
            Assert.Equal("24T08IC04000002B", picker.Declaration.Single().Declaracion)
        End Using
    End Sub

    <Fact>
    Public Sub NoDeclarationsInTheDatesOrNoneCheckedIsToldAndNothingReturned()
        Prepare(Declarations())
        Using picker As New ConsDeclarations()
            Dim texts = Driving(Sub() picker.ShowDialog("T08", Desp, "", True),
                                Sub(f)
                                    picker.btnConsultar.PerformClick()
                                    picker.dtpFDesde.Value = Today.AddDays(-30)
                                    picker.btnConsultar.PerformClick()
                                    picker.btnSeleccionar.PerformClick()
                                    picker.Close()
                                End Sub)

            Assert.Equal({R.Err035, R.Err034}, texts)
            Assert.Equal(2, picker.lvDec.Items.Count)
            Assert.Empty(picker.Declaration)
        End Using
    End Sub

End Class
