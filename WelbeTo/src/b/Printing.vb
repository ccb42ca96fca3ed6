' Renders declaration PDFs, saves them into folders taken from user environment variables, and can
' print them through the shell print verb. PrintDeclarationPDF drives the flow: it picks the PDF
' or QR folder from the type status and has KitWindowManager.PrintDraft render each partial into
' the temp folder. It then writes the bytes out and, when printing is asked for, switches the
' system default printer around PrintPDF.
Imports WelbeTo
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports KitWindowManager.Models

Namespace Global.b
Module Printing

    Private Const endPoint As String = "https://api.portal.example/WelbeToCoreEncrypt/Printer/"

    ''' <summary>
    ''' This Win32 call changes the user's default printer. Its Boolean result is not checked by the
    ''' callers below.
    ''' </summary>
    <DllImport("winspool.drv", EntryPoint:="SetDefaultPrinter", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Function SetDefaultPrinter(Name As String) As Boolean
    End Function

    Private Property DefaultPrinter As String

    Public Function GetDefaultDriversPrint() As jsonGenericResponse

        ' Sends a GET straight to endPoint, with no request model.
        Return WSget(Of jsonGenericResponse)(endPoint, 300000)

    End Function

    Public Function GetDefaultPrinter() As String

        ' A new PrinterSettings starts with the default printer selected, so PrinterName returns
        ' that printer's name.
        Dim pd As New PrinterSettings()
        Return pd.PrinterName

    End Function

    Public Function GetInstalledPrinters() As List(Of String)

        Dim result As New List(Of String)
        For Each i In PrinterSettings.InstalledPrinters
            result.Add(CStr(i))
        Next

        Return result

    End Function

    ''' <summary>
    ''' The base folder comes from a user environment variable, and the method throws when it is not
    ''' set. When WelbeToPathFisico is "Pathxcuit", one subfolder per importer CUIT is used, as in
    ''' base\&lt;CuitImpo&gt;. The folder is created if it does not exist.
    ''' </summary>
    Private Function GetPDFFolderPath(CuitImpo As String) As String
        Dim result = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToPathImport, Nothing)

        If result Is Nothing Then
            Throw New WelbeToException(ValidationString.WelbeToNoCuitSeleccionado)
        End If

        Dim oVarEntorno = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToPathFisico, Nothing)
        If oVarEntorno IsNot Nothing AndAlso oVarEntorno = "Pathxcuit" Then
            result = String.Format("{0}\{1}", result, CuitImpo)
        End If

        If Not IO.Directory.Exists(result) Then
            IO.Directory.CreateDirectory(result)
        End If

        Return result
    End Function

    ''' <summary>
    ''' Works like GetPDFFolderPath, but takes the base from WelbeToPathQR and throws
    ''' WelbeToNoQRSeleccionado when it is not set.
    ''' </summary>
    Private Function GetQRFolderPath(CuitImpo As String) As String
        Dim result = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToPathQR, Nothing)

        If result Is Nothing Then
            Throw New WelbeToException(ValidationString.WelbeToNoQRSeleccionado)
        End If

        Dim oVarEntorno = GetVarEntorno(AmbitoEntorno.Usuario, VariableEntorno.WelbeToPathFisico, Nothing)
        If oVarEntorno IsNot Nothing AndAlso oVarEntorno = "Pathxcuit" Then
            result = String.Format("{0}\{1}", result, CuitImpo)
        End If

        If Not IO.Directory.Exists(result) Then
            IO.Directory.CreateDirectory(result)
        End If

        Return result
    End Function

    Public Sub PrintDeclarationPDF(declaration As PrinterProperties)

        Dim pathFolderDeclaration As String

        ' Only the General status, for a type matching none of Declaration, DUA or CartaTitular,
        ' goes to the PDF folder. The other three go to the QR folder.
        If DeclarationStatusPDF.General.Equals(GetPDfTypeStringStatus(declaration.Tipo)) Then
            pathFolderDeclaration = GetPDFFolderPath(declaration.CuitImpo)
        Else
            pathFolderDeclaration = GetQRFolderPath(declaration.CuitImpo)
        End If

        Dim PDFName As String = GetPDfTypeStringStatus(declaration.Tipo) & DeclarationsConstants.PDFName & declaration.PDFName

        ' The range is inclusive: PartialDesde 1 and PartialHasta 3 give files ending in 1, 2 and
        ' 3. When Desde exceeds Hasta, nothing is rendered.
        For [Partial] = declaration.PartialDesde To declaration.PartialHasta
            ' PrintDraft is given the temp folder, so PDFs there whose names start with this Iddt
            ' are deleted before each render and again after it.
            For Each file In IO.Directory.EnumerateFiles(IO.Path.GetTempPath()).Where(Function(f) IO.Path.GetFileName(f).StartsWith(declaration.Iddt) AndAlso IO.Path.GetFileName(f).EndsWith(DeclarationsConstants.PDFExtension))
                IO.File.Delete(file)
            Next

            If KitWindowManager.PrintDraft(IO.Path.GetTempPath, declaration.Iddt, declaration.DesdePages, declaration.HastaPages, declaration.CoverPages, [Partial]) Then
                Dim pdf As Byte() = KitWindowManager.Responses.PDF
                Dim pdfFilename As String = IO.Path.Combine(pathFolderDeclaration, String.Format("{0}{1}.pdf", PDFName, [Partial]))

                ' An empty PDF is neither saved nor printed, but the temp cleanup below still
                ' runs.
                If pdf.Length > 0 Then
                    IO.File.WriteAllBytes(pdfFilename, pdf)

                    If declaration.HasPrint Then
                        ' PrintPDF takes no printer name, so the target printer is made the system
                        ' default while it runs.
                        SetDefaultPrinter(declaration.PrinterToPrint)
                        Try
                            PrintPDF(pdfFilename)
                        Finally
                            ' The default is restored whether or not PrintPDF returns normally.
                            SetDefaultPrinter(declaration.DefaultPrinter)
                        End Try
                    End If
                End If

                For Each file In IO.Directory.EnumerateFiles(IO.Path.GetTempPath()).Where(Function(f) IO.Path.GetFileName(f).StartsWith(declaration.Iddt) AndAlso IO.Path.GetFileName(f).EndsWith(DeclarationsConstants.PDFExtension))
                    IO.File.Delete(file)
                Next
            End If
        Next

    End Sub

    Private Sub PrintPDF(PDFPath As String)

        Dim info As New ProcessStartInfo()
        info.Verb = ApplicationConstants.Print
        info.FileName = PDFPath
        info.CreateNoWindow = True
        info.WindowStyle = ProcessWindowStyle.Hidden

        Using p As New Process()
            p.StartInfo = info
            p.Start()

            ' This holds processor-time ticks, not an ID. Because -1 differs from any tick count,
            ' the loop samples at least once. It stops when two reads 500 ms apart match, meaning
            ' processor time stopped growing.
            Dim processId As Long = -1
            While processId <> p.TotalProcessorTime.Ticks
                processId = p.TotalProcessorTime.Ticks
                Threading.Thread.Sleep(500)
            End While

            ' CloseMainWindow returns False when the process has no main window, and the process
            ' is then killed.
            If Not p.CloseMainWindow() Then
                p.Kill()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' No return type is declared, so the result is an Object. Cases are tried in order, so a value
    ''' containing both the Declaration and DUA strings maps to Declaration. A Nothing value throws
    ''' on Contains.
    ''' </summary>
    Public Function GetPDfTypeStringStatus(value As String)

        Select Case True
            Case value.Contains(DeclarationTypePDF.Declaration)
                Return DeclarationStatusPDF.Declaration
            Case value.Contains(DeclarationTypePDF.DUA)
                Return DeclarationStatusPDF.DUA
            Case value.Contains(DeclarationTypePDF.CartaTitular)
                Return DeclarationStatusPDF.CartaTitular
            Case Else
                Return DeclarationStatusPDF.General
        End Select

    End Function

    ''' <summary>
    ''' Uses the same matching order as GetPDfTypeStringStatus, but returns the matched type string
    ''' itself, or Unknown.
    ''' </summary>
    Public Function GetPDFTypeString(value As String)

        Select Case True
            Case value.Contains(DeclarationTypePDF.Declaration)
                Return DeclarationTypePDF.Declaration
            Case value.Contains(DeclarationTypePDF.DUA)
                Return DeclarationTypePDF.DUA
            Case value.Contains(DeclarationTypePDF.CartaTitular)
                Return DeclarationTypePDF.CartaTitular
            Case Else
                Return DeclarationTypePDF.Unknown
        End Select

    End Function

End Module
End Namespace
