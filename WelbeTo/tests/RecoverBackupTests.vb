Imports System.IO
Imports DraftReader
Imports WelbeTo

''' <summary>
''' Restoring a backup archive (RecoverBackup, as Main's btnBackup opens it for the archive and its
''' folder): the archive's documents listed with Main.GZip, the restore refused without a licence,
''' and the restore that follows a licence.
''' </summary>
<Collection("Screens")>
Public Class RecoverBackupTests

    <Fact>
    Public Sub ArchiveListedAndRestoredUnderANewNumberAfterTheLicence()
        CloneDeclarationTests.Declaration()
        Dim folder = Path.Combine(Path.GetTempPath(), "wb12-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        Dim document = folder & "DEC1.xml"
        Call New Database(Connection, Nothing).GenerateDataSet(CloneDeclarationTests.Iddt, 0).WriteXml(document, XmlWriteMode.WriteSchema)
        Using zip As New Ionic.Zip.ZipFile()
            zip.AddFile(document, "2024")
            zip.Save(folder & "backup.zip")
        End Using
        File.Delete(document)
        Dim cwd = Directory.GetCurrentDirectory()
        ' The program's main window, shown as at start, holds the GZip control.
        Driving(Sub() WelbeTo.My.MyProject.Forms.Main.Show())
        WelbeTo.My.MyProject.Forms.Main.TimerLicencia.Stop()

        Using screen As New RecoverBackup("backup.zip", folder)
            Assert.Empty(Driving(Sub() screen.Show()))
            Assert.Equal({"DEC1.xml", "T12", CloneDeclarationTests.Desp, "", "000000", "IC04", "MIC1"}, screen.lvDec.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
            Assert.False(File.Exists(document))

            CloneDeclarationTests.DoubleClick(screen.lvDec)
            screen.cboAduana.SelectedValue = "T13"
            screen.btnInsertar.PerformClick()
            Dim chosen = screen.lvDecAProc.Items.Cast(Of ListViewItem)().ToList()
            Assert.Equal({"DEC1.xml", "T13", CloneDeclarationTests.Desp, "", "000000", "MIC1"}, chosen(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))

            ' The licence server refuses: nothing is restored.
            Assert.Equal({InteliLang.MsgWarningDuplicaNotRec, "Licencia rechazada: el servidor de prueba no otorga licencias."}, Driving(Sub() screen.btnRestore.PerformClick()))
            Assert.Equal("DDT0 ART0 SBT0 CPL0", CloneDeclarationTests.Rows("24T13IC04000041@"))

            ' What the restore does after a licence: the archive unpacked again and the chosen documents restored.
            Using zip = Ionic.Zip.ZipFile.Read(folder & "backup.zip")
                zip.FlattenFoldersOnExtract = True
                zip.ExtractAll(folder)
            End Using
            Assert.Equal(New Dictionary(Of String, String) From {{"DEC1.xml", "24T13IC04000041@"}}, WelbeTo_xmlTools.nlxml(folder, chosen))
        End Using
        Directory.SetCurrentDirectory(cwd)
        WelbeTo.My.MyProject.Forms.Main = Nothing
        Directory.Delete(folder, True)

        Assert.Equal("DDT1 ART2 SBT1 CPL1", CloneDeclarationTests.Rows("24T13IC04000041@"))
        Dim header = New Database(Connection, Nothing).QueryDB(Of DDT)("SELECT * FROM DDT WHERE IDDT = '24T13IC04000041@'").Single()
        Assert.Equal({"T13", "MIC1", "000041", "24T13IC04000041@"}, {header.CDDTBUR, header.IEXT, header.NDDTSEQ, header.ICPL})
        Assert.Equal("41", New Database(Connection, Nothing).GetNroInt().ToString())
    End Sub

End Class
