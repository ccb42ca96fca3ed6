' Wraps log4net loggers in adapters for the DraftReader and KitWindowManager logger interfaces.
' LogUtils' shared constructor configures log4net once, before its first factory call. The
' factories hand each adapter its log4net logger, and the adapters format the message with its
' parameters and forward it at the matching level.
Namespace Logging
Public Class LogUtils

    Shared Sub New()
        ' With no arguments, Configure reads the log4net section of the application's
        ' configuration file. An empty NullText makes null values print as nothing.
        log4net.Config.XmlConfigurator.Configure()
        log4net.Util.SystemInfo.NullText = String.Empty
    End Sub

    ''' <summary>
    ''' The logger is named after the given type. Adapters built directly with New bypass this
    ''' class, so its shared constructor may not have configured log4net yet.
    ''' </summary>
    Public Shared Function Logger(type As Type) As DraftReader.ILogger
        Return New Log4NetLogger(log4net.LogManager.GetLogger(type))
    End Function

    Public Shared Function LoggerKitWindowManager() As KitWindowManager.Models.ILogger
        ' Always uses the logger named after KitWindowManager.ValidationManager, whoever the
        ' caller is.
        Return New Log4NetLoggerKitWindowManager(log4net.LogManager.GetLogger(GetType(KitWindowManager.ValidationManager)))
    End Function

End Class

Public Class Log4NetLogger
    Implements DraftReader.ILogger

    Private _log4Net As log4net.ILog

    Public Sub New(logger As log4net.ILog)
        _log4Net = logger
    End Sub

    Public Sub LogError(exception As Exception, message As String, ParamArray params() As Object) Implements DraftReader.ILogger.LogError
        ' String.Format runs even with no params, so literal braces in message must be doubled or
        ' a FormatException is thrown. The exception goes to log4net separately so that its
        ' details are logged.
        _log4Net.[Error](String.Format(message, params), exception)
    End Sub

    Public Sub LogDebug(message As String, ParamArray params() As Object) Implements DraftReader.ILogger.LogDebug
        _log4Net.Debug(String.Format(message, params))
    End Sub

    Public Sub LogWarning(message As String, ParamArray params() As Object) Implements DraftReader.ILogger.LogWarning
        _log4Net.Warn(String.Format(message, params))
    End Sub

    Public Sub LogInformation(message As String, ParamArray params() As Object) Implements DraftReader.ILogger.LogInformation
        _log4Net.Info(String.Format(message, params))
    End Sub
End Class

Public Class Log4NetLoggerKitWindowManager
    Implements KitWindowManager.Models.ILogger

    Private _log4Net As log4net.ILog

    Public Sub New(logger As log4net.ILog)
        _log4Net = logger
    End Sub

    Public Sub LogError(exception As Exception, message As String, ParamArray params() As Object) Implements KitWindowManager.Models.ILogger.LogError
        _log4Net.[Error](String.Format(message, params), exception)
    End Sub

    Public Sub LogError(message As String, ParamArray params() As Object) Implements KitWindowManager.Models.ILogger.LogError
        _log4Net.[Error](String.Format(message, params))
    End Sub

    Public Sub LogDebug(message As String, ParamArray params() As Object) Implements KitWindowManager.Models.ILogger.LogDebug
        _log4Net.Debug(String.Format(message, params))
    End Sub

    Public Sub LogWarning(message As String, ParamArray params() As Object) Implements KitWindowManager.Models.ILogger.LogWarning
        _log4Net.Warn(String.Format(message, params))
    End Sub

    Public Sub LogInformation(message As String, ParamArray params() As Object) Implements KitWindowManager.Models.ILogger.LogInformation
        _log4Net.Info(String.Format(message, params))
    End Sub
End Class

End Namespace
