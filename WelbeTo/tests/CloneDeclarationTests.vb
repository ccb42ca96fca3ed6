Imports System.Reflection
Imports DraftReader
Imports WelbeTo
Imports C = WelbeTo.My.Resources.Common

''' <summary>
''' Cloning declarations (CloneDeclaration, as Main's btnClone opens it for the broker and office):
''' the broker's declaration of the SIM database copied under new numbers with a new office.
''' </summary>
<Collection("Screens")>
Public Class CloneDeclarationTests

    Friend Const Desp As String = "20123456786"
    Friend Const Iddt As String = "24T12IC04000001A"

    ''' <summary>The open offices T12 and T13, the operation date, and the broker's declaration at
    ''' T12 with two items, a tax line and a complementary line.</summary>
    Friend Shared Sub Declaration()
        Prepare("{""Importadores"": [{""CUITImpoExpo"": ""30712345671"", ""RazonSocial"": ""IMPORTADORA SA""}]}")
        Sim("DELETE FROM BUR WHERE CBUR IN ('T12', 'T13')", "INSERT INTO BUR VALUES ('T12', 'ADUANA DOCE', '2000-01-01', '2100-01-01'), ('T13', 'ADUANA TRECE', '2000-01-01', '2100-01-01')",
            "DELETE FROM PRM WHERE CPRMPARAM IN ('FecUltCx', 'NroInt')", "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024'), ('NroInt', '40')",
            "DELETE FROM DDT WHERE IDDT LIKE '24T1_%'", "DELETE FROM ART WHERE IDDT LIKE '24T1_%'", "DELETE FROM SBT WHERE IDDT LIKE '24T1_%'", "DELETE FROM CPL WHERE ICPL LIKE '24T1_%'",
            $"INSERT INTO DDT (IDDT, IDDTEXT, ISTA, CDDTBUR, CDDTAGR, ICPL, NDDTIMMIOE, LDDTNOMIOE, IEXT, CDDTSTUSGG) VALUES ('{Iddt}', '{Iddt}', 'IC04', 'T12', '{Desp}', '{Iddt}', '30712345671', 'IMPORTADORA SA', 'MIC1', 'C')",
            $"INSERT INTO ART (IDDT, NART, ICPL, CARTETA, MARTFOB) VALUES ('{Iddt}', '0001', '{Iddt}', 'C', 10.25), ('{Iddt}', '0002', NULL, 'C', NULL)",
            $"INSERT INTO SBT (IDDT, NART, ISBT, MSBTFOB) VALUES ('{Iddt}', '0001', '1', 10.25)",
            $"INSERT INTO CPL (ICPL, NART, CCPL) VALUES ('{Iddt}', '0001', 'A')")
    End Sub

    ''' <summary>The tables that hold rows of the declaration, with their row counts.</summary>
    Friend Shared Function Rows(id As String) As String
        Dim db As New Database(Connection, Nothing)
        Return String.Join(" ", {"DDT", "ART", "SBT"}.Select(Function(t) t & db.QueryDB(Of PRM)($"SELECT CAST(COUNT(*) AS VARCHAR(10)) AS CPRMVAL, '' AS CPRMPARAM FROM {t} WHERE IDDT = '{id}'")(0).CPRMVAL) _
            .Concat({"CPL" & db.QueryDB(Of PRM)($"SELECT CAST(COUNT(*) AS VARCHAR(10)) AS CPRMVAL, '' AS CPRMPARAM FROM CPL WHERE ICPL = '{id}'")(0).CPRMVAL}))
    End Function

    Friend Shared Sub DoubleClick(lv As ListView)
        lv.Items(0).Selected = True
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lv, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ClonedTwiceWithANewOfficeOnlyWhereDeclarationsMayBeCreated()
        Declaration()
        Using screen As New CloneDeclaration(Desp, "T12")
            screen.Show()
            Assert.Equal({Iddt, "T12", Desp, "30712345671", "IMPORTADORA SA", "", "MIC1"}, screen.lvDec.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))

            DoubleClick(screen.lvDec)
            Assert.Equal({Iddt, Desp, "MIC1", "1"}, {screen.txtIdentificador.Text, screen.txtDesp.Text, screen.txtIdent.Text, screen.txtCopys.Text})
            screen.cboAduana.SelectedValue = "T13"
            screen.txtCopys.Text = "2"
            screen.btnInsertar.PerformClick()
            Assert.Equal({Iddt, "T13", Desp, "MIC1", "2"}, screen.lvDecAProc.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))

            ' An installation that is not standalone may not create declarations.
            GlobalSettings.WelbeToStandalone = False
            Assert.Equal({C.MessageConfirmClone, "Esta instalación no permite crear declaraciones."}, Driving(Sub() screen.btnCreate.PerformClick()))
            GlobalSettings.WelbeToStandalone = True
            Assert.Equal("DDT0 ART0 SBT0 CPL0", Rows("24T13IC04000041@"))

            Dim messages = Driving(Sub() screen.btnCreate.PerformClick())
            Assert.Equal(C.MessageCloneAlert & $"{Iddt}-01: 24T13IC04000041@{vbNewLine}{Iddt}-02: 24T13IC04000042@{vbNewLine}", messages(1))
            Assert.Empty(screen.lvDecAProc.Items)
        End Using
        For Each copy In {"24T13IC04000041@", "24T13IC04000042@"}
            Assert.Equal("DDT1 ART2 SBT1 CPL1", Rows(copy))
            Dim header = New Database(Connection, Nothing).QueryDB(Of DDT)($"SELECT * FROM DDT WHERE IDDT = '{copy}'").Single()
            Assert.Equal({"T13", Desp, "MIC1", "I", copy}, {header.CDDTBUR, header.CDDTAGR, header.IEXT, header.CDDTSTUSGG, header.ICPL})
        Next
    End Sub

End Class
