' Turns a declaration into one PDF on disk. It uses a print-to-PDF printer, a COM print component
' and PdfSharp. PrintPDF resolves the output folder from the registry and saves the current
' default printer in module state. It then points the PDF printer's registry entry at the temp
' folder under a computed title, drives the print component for the cover and optional sub-items,
' and waits for each temp file to be released. Finally it merges the files into a timestamped PDF
' and deletes the temp files. CheckPrintEnabled and CheckIfPrinterIsInstalled are independent
' pre-checks for callers.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports Impresion
Imports System.Threading
Imports Newtonsoft.Json
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

''' <summary>
''' Prints a declaration through the printer named WELBETO and merges the output into one PDF.
''' The Windows default printer is switched for the run, and Finally always switches it back.
''' </summary>
Module PrinterToPDFService
    ''' <summary>
    ''' Base for endpoint calls. CheckPrintEnabled appends the action name to it.
    ''' </summary>
    Private Const URL_API As String = "https://b2b.printing.example/WelbeToCoreEncrypt/Printer/"
    Private Property DefaultPrinter As String
    ''' <summary>
    ''' Must stay uppercase, because CheckIfPrinterIsInstalled compares it with uppercased installed
    ''' printer names.
    ''' </summary>
    Private Property InteliPrinter As String = "WELBETO"

    Public Function CheckPrintEnabled() As jsonGenericResponse
        Return WebRequestEncryped.WSget(Of jsonGenericResponse)(URL_API + "IsAvailable", 300000)
    End Function


    ''' <summary>
    ''' Win32 call that changes the per-user default printer. PrintPDF ignores its Boolean result.
    ''' </summary>
    Private Declare Auto Function SetDefaultPrinter Lib "winspool.drv" (ByVal Name As String) As Boolean

    ''' <summary>
    ''' A new PrinterSettings starts out bound to the current default printer, so its PrinterName is
    ''' the name to restore later.
    ''' </summary>
    Private Function GetDefaultPrinter() As String
        Dim settings As PrinterSettings = New PrinterSettings()
        Return settings.PrinterName
    End Function

    Private Sub SetPrinterPreferences(ByVal dsd As Integer, ByVal hst As Integer)
        Dim printDoc As PrintDocument = New PrintDocument()
        printDoc.DefaultPageSettings.PaperSize = New PaperSize("Letter", 850, 1100)
        printDoc.PrinterSettings.FromPage = dsd
        printDoc.PrinterSettings.ToPage = hst
    End Sub

    ''' <summary>
    ''' Matches case-insensitively, so an installed printer named "Welbeto" counts. Returns False
    ''' when no printers are installed.
    ''' </summary>
    Public Function CheckIfPrinterIsInstalled() As Boolean
        For Each printerName As String In PrinterSettings.InstalledPrinters
            If printerName.ToUpper.Equals(InteliPrinter) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reads the provisional output root from the registry and throws WelbeToException("85") if it
    ''' is absent. Only when CapturePDFGroupIMPO is exactly "S" does it add a subfolder per
    ''' importer. For example, root C:\Out and cuitImpo 20123 give C:\Out\20123. The folder is
    ''' created when missing.
    ''' </summary>
    Private Function GetPathProvisorios(cuitImpo As String) As String

        Dim pathOUT = Regedit.RegGetString(Regedit.APL.WELBETO, "ProvisorioOUT")

        If pathOUT Is Nothing Then
            Throw New WelbeToException("85")
        End If

        Dim groupIMPOMode = Regedit.RegGetString(Regedit.APL.WELBETO, "CapturePDFGroupIMPO")
        If groupIMPOMode IsNot Nothing Then
            If groupIMPOMode = "S" Then
                pathOUT = $"{pathOUT}\{cuitImpo}"
            End If
        End If

        If Not Directory.Exists(pathOUT) Then
            Directory.CreateDirectory(pathOUT)
        End If

        Return pathOUT
    End Function

    ''' <summary>
    ''' Same steps as GetPathProvisorios, but it reads the OficializationOUT key and throws "86"
    ''' when that key is missing.
    ''' </summary>
    Private Function GetPathOficializaciones(cuitImpo As String) As String


        Dim pathOUT = Regedit.RegGetString(Regedit.APL.WELBETO, "OficializationOUT")

        If pathOUT Is Nothing Then
            Throw New WelbeToException("86")
        End If

        Dim groupIMPOMode = Regedit.RegGetString(Regedit.APL.WELBETO, "CapturePDFGroupIMPO")

        If groupIMPOMode IsNot Nothing Then
            If groupIMPOMode = "S" Then
                pathOUT = $"{pathOUT}\{cuitImpo}"
            End If
        End If

        If Not Directory.Exists(pathOUT) Then
            Directory.CreateDirectory(pathOUT)
        End If
        Return pathOUT

    End Function

    Public Sub PrintPDF(iddt As String, cuitImpo As String, dsd As Integer, hst As Integer, pagesCaratula As Integer, tipo As String)

        Try

            Dim destinationFolder As String

            ' Only tipo values without any of the keywords map to "PROV". OFIC, REIMP and POST all
            ' share the oficializaciones folder.
            If "PROV".Equals(GetTypeOeration(tipo)) Then
                destinationFolder = GetPathProvisorios(cuitImpo)
            Else
                destinationFolder = GetPathOficializaciones(cuitImpo)
            End If

            ' Kept in module state so the Finally block can restore it whatever fails later.
            DefaultPrinter = GetDefaultPrinter()

            SetDefaultPrinter(InteliPrinter)

            SetPrinterPreferences(dsd, hst)
            ' For example, tipo "OFICIALIZADO" and iddt "123" give "OFIC_123". This prefix names
            ' the temp PDFs, the PDF printer's title and the final file.
            Dim filename As String = $"{ GetTypeOeration(tipo)}_{iddt}"
            ' Removes leftover temp PDFs with this prefix so files from an earlier run cannot be
            ' waited on or merged.
            Dim toDelete = Directory.EnumerateFiles(Path.GetTempPath()).Where(Function(f) Path.GetFileName(f).StartsWith(filename) AndAlso Path.GetFileName(f).EndsWith(".pdf"))
            For Each f As String In toDelete
                File.Delete(f)
            Next

            Dim objPrint As New CPrint()
            objPrint.Init(Vb6Database.ConectionString)

            objPrint.SetHojaDesde = dsd
            objPrint.SetHojaHasta = hst
            objPrint.SetCaratulaHojas = pagesCaratula

            ' Must run before the print calls so the PDF printer writes into the temp folder under
            ' this title.
            SetOutputName(filename)

            ' GetTempPath ends with a backslash, so no separator is inserted. The sub-item output
            ' is expected with a "_2" suffix.
            Dim pdfCaratulaFile As String = $"{  Path.GetTempPath()}{filename}.pdf"
            ' The component reports failure as JSON with Result "ERR". Its errorMessage then
            ' becomes a WelbeToException.
            Dim jsonPrint As JsonPrintMessage = JsonConvert.DeserializeObject(Of JsonPrintMessage)(objPrint.PrintPDFCaratula())
            If "ERR".Equals(jsonPrint.Result) Then
                Throw New WelbeToException(jsonPrint.errorMessage)
            End If

            WaitForFileNotLocked(pdfCaratulaFile)

            ' An extra fixed 10-second pause follows, even when the lock wait already succeeded.
            Thread.Sleep(10000)
            Dim pdfSecondFile As String = $"{  Path.GetTempPath()}{filename}_2.pdf"

            ' Sub-items are printed only when the last requested page passes the cover. For
            ' example, pagesCaratula 2 and hst 5 print both parts, while hst 2 prints only the
            ' cover.
            If hst > pagesCaratula Then
                Dim jsonPrintSub As JsonPrintMessage = JsonConvert.DeserializeObject(Of JsonPrintMessage)(objPrint.PrintPDFSubItems())
                If "ERR".Equals(jsonPrintSub.Result) Then
                    Throw New WelbeToException(jsonPrintSub.errorMessage)
                End If
                WaitForFileNotLocked(pdfSecondFile)
            End If

            objPrint.Finalize()

            ' If the cover PDF never appeared, nothing is saved and no message is shown.
            If File.Exists(pdfCaratulaFile) Then

                Dim outputDoc As New PdfSharp.Pdf.PdfDocument()
                Merge(outputDoc, pdfCaratulaFile)
                If File.Exists(pdfSecondFile) _
                AndAlso hst > pagesCaratula Then
                    Merge(outputDoc, pdfSecondFile)
                End If

                ' The yyMMddTHHmmss stamp gives each run its own file name in the destination
                ' folder.
                outputDoc.Save(String.Format("{0}\{1}_{2}.pdf", destinationFolder, filename, DateTime.Now.ToString("yyMMddTHHmmss")))

            End If
            toDelete = Directory.EnumerateFiles(Path.GetTempPath()).Where(Function(f) Path.GetFileName(f).StartsWith(filename) AndAlso Path.GetFileName(f).EndsWith(".pdf"))
            For Each f As String In toDelete
                File.Delete(f)
            Next

        Catch ex As WelbeToException
            ' WelbeToException messages are shown as information, and any other exception as a
            ' critical error.
            ScreenUtils.ShowMessageInfo(ex.Message)
        Catch ex As Exception
            ScreenUtils.ShowCriticalError(ex)
        Finally
            SetDefaultPrinter(DefaultPrinter)
        End Try
    End Sub

    Private Sub SetOutputName(fileName As String)

        ' CInt turns a missing value into 0, which leads to the "87" exception. A non-numeric
        ' value raises a cast error instead, which PrintPDF reports as critical.
        Dim numClasses As Integer = CInt(Regedit.RegGetString(Regedit.APL.PDFCREATOR, "numClasses"))
        If numClasses = 0 Then
            Throw New WelbeToException("87")
        End If

        ' Scans the numbered subkeys for the one whose Name is "PDFKIT" in any case. It writes to
        ' the first match and returns, and throws "88" if none matches.
        For key As Integer = 0 To numClasses - 1
            Dim keyValue As String = Regedit.RegGetString(Regedit.APL.PDFCREATOR, "Name", "\" & key)
            If keyValue IsNot Nothing AndAlso keyValue.ToUpper.Equals("PDFKIT") Then
                Dim registry As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(My.Resources.RegPDFCreator & "\" & key, True)
                registry.SetValue("TitleTemplate", fileName)

                ' On Windows XP the target directory goes under that entry's AutoSave subkey. On
                ' other systems it goes on the entry itself.
                If InStr(My.Computer.Info.OSFullName, "Windows XP") > 0 Then
                    Dim regitryAutoSave As Microsoft.Win32.RegistryKey =
                    My.Computer.Registry.CurrentUser.OpenSubKey(My.Resources.RegPDFCreator & "\" & key & "\AutoSave", True)
                    ' Each backslash is doubled, so C:\Temp\ is stored as C:\\Temp\\.
                    regitryAutoSave.SetValue("TargetDirectory", Path.GetTempPath().Replace("\", "\\"))
                    regitryAutoSave.Close()
                Else
                    registry.SetValue("TargetDirectory", Path.GetTempPath().Replace("\", "\\"))
                End If

                registry.Close()
                Return
            End If
        Next
        Throw New WelbeToException("88")

    End Sub

    ''' <summary>
    ''' Polls until the file opens for exclusive read/write. A missing file and a file still locked
    ''' are both treated as not ready. It makes up to 61 attempts with 1-second sleeps between them,
    ''' then returns silently either way.
    ''' </summary>
    Private Sub WaitForFileNotLocked(filename As String)
        Dim numberRetries As Integer = 0
        While True
            Dim stream As FileStream = Nothing

            Try
                Dim file As FileInfo = New FileInfo(filename)
                stream = file.Open(FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                Exit While
            Catch e As Exception
            Finally
                If stream IsNot Nothing Then
                    stream.Close()
                End If
            End Try

            If numberRetries = 60 Then
                Exit While
            End If
            Thread.Sleep(1000)
            numberRetries += 1
        End While
    End Sub

    ''' <summary>
    ''' Pages must come from a document opened in Import mode to be added to another PdfDocument. A
    ''' missing file is skipped. Because the version is copied from each input, the last merged
    ''' file's version wins.
    ''' </summary>
    Private Sub Merge(outputPDFDocument As PdfDocument, pdfFile As String)
        If File.Exists(pdfFile) Then
            Dim inputPDFDocument As PdfDocument = PdfReader.Open(pdfFile, PdfDocumentOpenMode.Import)
            outputPDFDocument.Version = inputPDFDocument.Version
            For Each page As PdfPage In inputPDFDocument.Pages
                outputPDFDocument.AddPage(page)
            Next
        End If
    End Sub

    Public Function GetTypeOeration(code As String)
        ' Cases are tested in order and the first match wins. For example, "REIMPRESIÓN
        ' OFICIALIZADO" yields "OFIC". Matching is case-sensitive and needs the accented Ó.
        Select Case True
            Case code.Contains("OFICIALIZADO")
                Return "OFIC"
            Case code.Contains("REIMPRESIÓN")
                Return "REIMP"
            Case code.Contains("POSTEMBARQUE")
                Return "POST"
            Case Else
                Return "PROV"
        End Select

    End Function
End Module

''' <summary>
''' Target type for the print component's JSON replies. Json.NET matches property names
''' case-insensitively by default. PrintPDF reads only Result and errorMessage.
''' </summary>
Public Class JsonPrintMessage
    Public Property Result As String
    Public Property errorMessage As String
    Public Property Source As String
End Class
