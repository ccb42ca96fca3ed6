Imports DraftReader
Imports WelbeTo
Imports U = WelbeTo.My.Resources.UploadResourceStrings

''' <summary>
''' Shared declarations (SharedResources and its upload screen ShowUploadResource, as Main's
''' btnSharedResources opens them for the broker and office) against the backend stand-in. The Kit
''' does not run here, so sending and downloading stop at its check.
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

End Class
