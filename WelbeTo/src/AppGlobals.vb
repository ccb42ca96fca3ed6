Imports System.IO
Imports System.Threading

''' <summary>
''' State the whole program shares: what the licence gave (connection, premium, client number, the
''' Kit's program name), the worker threads and their cancellation, and the small windows the
''' workers show on the main window's thread (the waiting animation, the print options).
''' </summary>
Public Class AppGlobals

    Public Shared ConectionString As String
    Public Shared IsPremium As Boolean
    Public Shared NumberCuit As Integer
    ''' <summary>
    ''' Process name of the Kit that KitWindowManager waits for.
    ''' </summary>
    Public Shared KitExeName As String = "KitMaria"

    Public Shared CancellationToken As New CancellationTokenSource()
    Public Shared threadWorkerProcessFile As Thread
    Public Shared threadWorkerValidationDDT As Thread
    Public Shared threadWorkerPrintDDT As Thread

    ''' <summary>
    ''' The print options asked while printing; Nothing while none is showing.
    ''' </summary>
    Public Shared InputPrintForm As PrintOptions

    Private Shared animatedForm As Animated

    ''' <summary>
    ''' File name of the running program.
    ''' </summary>
    Public Shared ReadOnly Property ExeName As String
        Get
            Return Path.GetFileName(Application.ExecutablePath)
        End Get
    End Property

    ''' <summary>
    ''' True while a worker (reading files, validating, printing) runs.
    ''' </summary>
    Public Shared Function GetIfRunnigThread() As Boolean
        Return (threadWorkerProcessFile IsNot Nothing AndAlso threadWorkerProcessFile.IsAlive) OrElse
               (threadWorkerValidationDDT IsNot Nothing AndAlso threadWorkerValidationDDT.IsAlive) OrElse
               (threadWorkerPrintDDT IsNot Nothing AndAlso threadWorkerPrintDDT.IsAlive)
    End Function

    ''' <summary>
    ''' True when the file must be written: it is missing or holds other bytes.
    ''' </summary>
    Public Shared Function CreateFile(path As String, content As Byte()) As Boolean
        Return Not File.Exists(path) OrElse Not File.ReadAllBytes(path).SequenceEqual(content)
    End Function

    ''' <summary>
    ''' Runs the action on the main window's thread and waits for it.
    ''' </summary>
    Private Shared Sub OnMainThread(action As Action)
        Dim main As Form = Application.OpenForms.OfType(Of Main)().FirstOrDefault()
        If main IsNot Nothing AndAlso main.InvokeRequired Then
            main.Invoke(action)
        Else
            action()
        End If
    End Sub

    ''' <summary>
    ''' Shows the waiting animation with the image, or hides it.
    ''' </summary>
    Public Shared Sub SaveSettings(show As Boolean, image As Image)
        OnMainThread(Sub()
                         If show Then
                             If animatedForm Is Nothing OrElse animatedForm.IsDisposed Then animatedForm = New Animated()
                             If image IsNot Nothing Then animatedForm.imgAnimated.Image = image
                             animatedForm.Show()
                         ElseIf animatedForm IsNot Nothing Then
                             animatedForm.Close()
                             animatedForm = Nothing
                         End If
                     End Sub)
    End Sub

    ''' <summary>
    ''' Stops the worker between two steps when the user cancelled.
    ''' </summary>
    Public Shared Sub SaveSettings(token As CancellationToken)
        token.ThrowIfCancellationRequested()
    End Sub

    ''' <summary>
    ''' Shows the print options of a declaration (show), closes them (closeForm), or forgets the
    ''' answered ones (neither). The worker reads InputPrintForm while it waits.
    ''' </summary>
    Public Shared Sub SaveSettings(show As Boolean, iddt As String, operacion As String, hojaDesde As Integer, hojaHasta As Integer,
                                   hojasCaratula As Integer, cuitImpo As String, closeForm As Boolean)
        If show Then
            OnMainThread(Sub()
                             InputPrintForm = New PrintOptions()
                             ' BeginInvoke needs the form's window handle, which a new form has not made yet.
                             Dim handle As IntPtr = InputPrintForm.Handle
                             InputPrintForm.BeginInvoke(New MethodInvoker(Sub() InputPrintForm.ShowDialog(iddt, operacion, hojaDesde, hojaHasta, hojasCaratula, cuitImpo)))
                         End Sub)
        ElseIf InputPrintForm IsNot Nothing Then
            Dim form As PrintOptions = InputPrintForm
            InputPrintForm = Nothing
            If closeForm Then OnMainThread(Sub() form.Close())
        End If
    End Sub

    ''' <summary>
    ''' Validates each declaration (key: its IDDT, value: the profile chosen for it) in the Kit,
    ''' which must be open at its menu (b.KitWindowUtils.PreconditionsAreOK throws otherwise), and
    ''' returns what the Kit answered, one entry per declaration, until the user cancels.
    ''' </summary>
    Public Shared Function LoadAllDataResult(declarations As Dictionary(Of String, String), path As String, muestraResultado As Boolean) As List(Of ReadFiles)
        Dim results As New List(Of ReadFiles)
        b.KitWindowUtils.PreconditionsAreOK(b.KitWindowUtils.Precondition.NonSelectedDDT)
        For Each declaration In declarations
            If CancellationToken.IsCancellationRequested Then Exit For
            KitOperations.ValidationManager.ValidateDeclaration(New KitWindowManager.Models.DraftExtras With {
                .DraftID = declaration.Key, .ProfileName = declaration.Value,
                .TemplateInteractions = KitOperations.ValidationManager.GetProfile(declaration.Value)?.Responses,
                .ActionToExecuteBeforeArticlesValidation = AddressOf b.KitWindowUtils.ShowProgressValidationAuto})
            Dim responses = KitOperations.ValidationManager.Responses
            Dim errors As New List(Of Result)
            If responses?.ProcessError IsNot Nothing Then
                errors.Add(New Result With {.IDDT = declaration.Key, .Causante = responses.ProcessError.Context, .Numero = responses.ProcessError.Code, .Descripcion = responses.ProcessError.Value})
            End If
            results.Add(New ReadFiles With {
                .FileName = declaration.Key,
                .Status = If(errors.Count = 0, ReadFiles.StatusEnum.OK, ReadFiles.StatusEnum.ERR),
                .ResultFile = If(errors.Count = 0, New List(Of Result) From {New Result With {.IDDT = declaration.Key}}, errors)
            })
        Next
        Return results
    End Function

End Class
