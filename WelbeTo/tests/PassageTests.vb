Imports System.Reflection
Imports DraftReader
Imports WelbeTo

''' <summary>
''' The deposit passage (Passage) as Main's btnDeposito opens it for a broker and office (its declarations for any importer): a
''' declaration is copied under the other status chosen, with its rows, on the SIM database.
''' </summary>
<Collection("Screens")>
Public Class PassageTests

    <Fact>
    Public Sub PassageCopiesTheDeclarationUnderTheNewStatus()
        Prepare("{}")
        Sim("DELETE FROM DDT WHERE IDDT LIKE '24T14ZF%'", "DELETE FROM LINEAS_DDT WHERE IDDT LIKE '24T14%'", "DELETE FROM PESAJE WHERE IDDT LIKE '24T14%'",
            "DELETE FROM GEN WHERE ISTA LIKE 'ZF%'", "DELETE FROM STA WHERE ISTA LIKE 'ZF%'", "DELETE FROM PRM WHERE CPRMPARAM = 'FecUltCx'",
            "INSERT INTO PRM (CPRMPARAM, CPRMVAL) VALUES ('FecUltCx', '15/03/2024')",
            "INSERT INTO DDT (IDDT, ISTA, CDDTBUR, CDDTAGR, NDDTIMMIOE, LDDTNOMFOD, CDDTPRD) VALUES ('24T14ZFAP000123X', 'ZFAP', 'T14', '20141414143', '30714141414', 'DEPOSITO CATORCE', 'P0')",
            "INSERT INTO LINEAS_DDT VALUES ('24T14ZFAP000123X', 1, 'LINEA UNO')", "INSERT INTO PESAJE VALUES ('24T14ZFAP000123X', 7, 'Z1', NULL)",
            "INSERT INTO GEN (ISTA, CDDTPRD) VALUES ('ZFAT', 'P1')", "INSERT INTO STA (ISTA, CSTACANDSO) VALUES ('ZFAP', 'AR')")
        Using screen As New Passage("20141414143", "T14")
            Driving(Sub() screen.Show())
            Dim row = screen.lvDeclaraciones.Items.Cast(Of ListViewItem)().Single()
            Assert.Equal({"24T14ZFAP000123X", "30714141414", "DEPOSITO CATORCE", "ZFAP"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
            row.Selected = True
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(screen.lvDeclaraciones, {EventArgs.Empty})
            Assert.Equal({"ZFAT", "ZFDT"}, screen.cboDest.Items.Cast(Of Tupla(Of String, String))().Select(Function(t) t.Item2))

            Dim msgs = Driving(Sub() screen.btnAceptar.PerformClick())
            Assert.True(msgs.Count = 2, String.Join("|", msgs))
            Assert.Equal(2, screen.lvDeclaraciones.Items.Count)
        End Using
        Dim db As New Database(Connection, Nothing)
        Dim copy = db.QueryDB(Of DDT)("SELECT * FROM DDT WHERE IDDT = '24T14ZFAT000123X'").Single()
        Assert.Equal({"ZFAT", "000123", "P1", "DEPOSITO CATORCE"}, {copy.ISTA, copy.NDDTSEQ, copy.CDDTPRD, copy.LDDTNOMFOD})
        Assert.Equal(2, db.QueryDB(Of DDT)("SELECT * FROM DDT WHERE IDDT LIKE '24T14ZFA%'").Count)
        Dim lines = New SqlClient.SqlConnection(Connection)
        Using cmd As New SqlClient.SqlCommand("SELECT (SELECT COUNT(*) FROM LINEAS_DDT WHERE IDDT = '24T14ZFAT000123X') * 10 + (SELECT COUNT(*) FROM PESAJE WHERE IDDT = '24T14ZFAT000123X')", lines)
            lines.Open()
            Assert.Equal(11, Convert.ToInt32(cmd.ExecuteScalar()))
        End Using
    End Sub

End Class
