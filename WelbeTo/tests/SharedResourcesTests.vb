Imports DraftReader
Imports WelbeTo
Imports U = WelbeTo.My.Resources.UploadResourceStrings

''' <summary>
''' Shared declarations (SharedResources and its upload screen ShowUploadResource, as Main's
''' btnSharedResources opens them for the broker and office) against the backend stand-in. The Kit
''' does not run here: sending and downloading stop at its check, unless a test plays the Kit.
''' </summary>
<Collection("Screens")>
Public Class SharedResourcesTests

    Const Iddt As String = CloneDeclarationTests.Iddt

    <Fact>
    Public Sub SharedDeclarationListedDownloadRefusedWithoutTheKitAndDeleted()
        CloneDeclarationTests.Declaration()
        Using upload As New ShowUploadResource(CloneDeclarationTests.Desp, "T12")
            Assert.Empty(Driving(Sub() upload.Show()))
            Dim row = upload.lvDeclarations.Items(0)
            Assert.Equal({"MIC1", "", Iddt, "IC04", "T12", "30712345671"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
            row.Checked = True
            Assert.Equal({U.CONNECT_DRAFT_READER}, Driving(Sub() upload.btnAceptar.PerformClick()))
        End Using
        Assert.DoesNotContain("RegistrarProvisorio", Kept())

        ' What the upload sends once the Kit is connected: the declaration's DataSet.
        Call New SharedResourcesService().RegisterProvisorioResource("PC1-" & Iddt, GetKitID.GetKITID(), Newtonsoft.Json.JsonConvert.SerializeObject(New Database(Connection, Nothing).GenerateDataSet(Iddt, 0, Nothing, Nothing, Nothing)), "NOTA", Nothing, "30712345671")

        Using screen As New SharedResources(CloneDeclarationTests.Desp, "T12")
            Assert.Empty(Driving(Sub() screen.Show()))
            Dim item = screen.lvResources.Items(0)
            Assert.Equal({"PROVISORIO", "PC1-" & Iddt, "", "NOTA", "30712345671", "IMPORTADORA SA"}, {0, 1, 2, 3, 5, 6}.Select(Function(i) item.SubItems(i).Text))
            item.Checked = True
            Assert.Equal({DRBrokerStrings.BR62}, Driving(Sub() screen.btnDownload.PerformClick()))
            Assert.Equal("DDT0 ART0 SBT0 CPL0", CloneDeclarationTests.Rows("24T12IC04000041@"))

            Assert.Equal({"Esta seguro que desea eliminar los resources seleccionados en ariin?", "Los recurso fueron eliminados en ariin."}, Driving(Sub() screen.btnEliminar.PerformClick()))
        End Using
        Using screen As New SharedResources(CloneDeclarationTests.Desp, "T12")
            Assert.Equal({"No se encuentran recursos en ariin."}, Driving(Sub() screen.Show()))
        End Using
    End Sub

    <Fact>
    Public Sub ListIsEmptiedWhenItsLastResourceIsDeleted()
        CloneDeclarationTests.Declaration()
        Call New SharedResourcesService().RegisterProvisorioResource("PC2-" & Iddt, GetKitID.GetKITID(), "{}", "NOTA", Nothing, "30712345671")
        Using screen As New SharedResources(CloneDeclarationTests.Desp, "T12")
            Driving(Sub() screen.Show())
            screen.lvResources.Items(0).Checked = True
            Driving(Sub() screen.btnEliminar.PerformClick())
            Assert.Empty(screen.lvResources.Items)
        End Using
    End Sub

    ''' <summary>
    ''' The test plays the Kit: its process is this one (AppGlobals.KitExeName) and its main window a
    ''' form titled as the Kit's, connected to office T12.
    ''' </summary>
    <Fact>
    Public Sub SharedDeclarationUploadedRenamedAndDownloadedUnderANewNumberWithTheKitConnected()
        CloneDeclarationTests.Declaration()
        Dim kitName = AppGlobals.KitExeName, manager = KitOperations.ValidationManager
        Try
            Using kit As New Form With {.Text = "SIM Versión 9 - T12 - " & CloneDeclarationTests.Desp}, screen As New SharedResources(CloneDeclarationTests.Desp, "T12")
                ' Shown before the Kit is looked for (on threads of its own), as the program's Main is: Mono's X11
                ' driver must be set up on this thread first.
                kit.Show()
                AppGlobals.KitExeName = Process.GetCurrentProcess().ProcessName
                KitOperations.ValidationManager = New KitWindowManager.ValidationManager(New KitWindowManager.ExecutionParameters With {.KitExeName = AppGlobals.KitExeName,
                    .AppConfig = New KitWindowManager.Config.AppConfig With {.ConnectionStringNet = Connection}}, Logging.LogUtils.LoggerKitWindowManager())
                WaitFor(Function() KitOperations.ValidationManager.GetApplicationWindows().ContainsKey(kit.Handle))
                Assert.Equal({"No se encuentran recursos en ariin."}, Driving(Sub() screen.Show()))
                Dim shown = Driving(Sub() screen.btnSubirNuevo.PerformClick(), Sub(f)
                                                                                   Dim upload = CType(f, ShowUploadResource)
                                                                                   upload.lvDeclarations.Items(0).Checked = True
                                                                                   upload.btnAceptar.PerformClick()
                                                                                   upload.Close()
                                                                               End Sub)
                Dim id = $"{Environment.MachineName}-{Iddt}"
                Assert.Equal({U.CONFIRM_RESOURCE_UPLOAD, U.RECURSOS_AGREGADOS_OK & $"{Iddt}: {id}{Environment.NewLine}"}, shown)
                Dim item = screen.lvResources.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = id)
                item.Selected = True
                Driving(Sub() screen.ActualizarInformaciónToolStripMenuItem.PerformClick(), Sub(f)
                                                                                                  Dim box = CType(f, InputBoxForm)
                                                                                                  box.txtInput.Text = "NOTA NUEVA"
                                                                                                  box.btnAceptar.PerformClick()
                                                                                                  box.Close()
                                                                                              End Sub)
                ' The new note is sent and listed (the dialog's third argument is its pattern, the fourth its message).
                Assert.Equal("NOTA NUEVA", screen.lvResources.Items(0).SubItems(3).Text)

                ' Downloaded only while the Kit is connected to the screen's office.
                screen.lvResources.Items(0).Checked = True
                kit.Text = "SIM Versión 9 - T13 - " & CloneDeclarationTests.Desp
                Assert.Equal({DRBrokerStrings.BR974}, Driving(Sub() screen.btnDownload.PerformClick()))
                kit.Text = "SIM Versión 9 - T12 - " & CloneDeclarationTests.Desp
                shown = Driving(Sub() screen.btnDownload.PerformClick())
                Assert.Equal($"Resultado de las descargas: {vbCr}{id} se descargo correctamente con el MRN Provision 24T12IC04000041@{Environment.NewLine}", shown.Last())
            End Using
        Finally
            AppGlobals.KitExeName = kitName
            KitOperations.ValidationManager = manager
        End Try
        Assert.Equal("DDT1 ART2 SBT1 CPL1", CloneDeclarationTests.Rows("24T12IC04000041@"))
        Dim db As New Database(Connection, Nothing), header = db.QueryDB(Of DDT)("SELECT * FROM DDT WHERE IDDT = '24T12IC04000041@'").Single()
        Assert.Equal({"T12", CloneDeclarationTests.Desp, "I", "000041", "42"}, {header.CDDTBUR, header.CDDTAGR, header.CDDTSTUSGG, header.NDDTSEQ, db.GetNextNroInt.ToString()})
    End Sub

End Class
