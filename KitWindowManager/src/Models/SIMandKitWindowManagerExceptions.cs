using System;

#nullable enable

namespace KitWindowManager.Models
{
  /// <summary>
  /// Exception in connecting to SIM launching via SIMService
  /// If this exception is thrown, there is no need to close and end the application as connection to SIM can be retried
  /// </summary>
  public class SIMServiceException : ApplicationException
  {
    /// <summary>
    /// Outside the SIMOperationException family, so a handler for GUI failures does not catch
    /// service connection failures.
    /// </summary>
    public SIMServiceException()
      : base() { }

    public SIMServiceException(string message, Exception innerException)
      : base(message, innerException) { }

    public SIMServiceException(string message)
      : base(message) { }
  }

  /// <summary>
  /// Exception in connecting to KitWindowManager launching via KitWindowManagerService
  /// If this exception is thrown, there is no need to close and end the application as connection to KitWindowManager can be retried
  /// </summary>
  public class KitWindowManagerServiceException : ApplicationException
  {
    public KitWindowManagerServiceException()
      : base() { }

    public KitWindowManagerServiceException(string message, Exception innerException)
      : base(message, innerException) { }

    public KitWindowManagerServiceException(string message)
      : base(message) { }
  }

  /// <summary>
  /// Exceptions thrown during SIM operations that are not in SIM Service launching nor in SIM package existence checking
  /// This type of exceptions include exceptions thrown in operating the SIM GUI
  /// </summary>
  public class SIMOperationException : ApplicationException
  {
    /// <summary>
    /// Base of the message, window, wait and data exceptions below. Any catch for those subclasses
    /// must come before a catch for this type, since C# rejects a derived catch placed after its
    /// base.
    /// </summary>
    public SIMOperationException()
      : base() { }

    public SIMOperationException(string message, Exception innerException)
      : base(message, innerException) { }

    public SIMOperationException(string message)
      : base(message) { }
  }

  /// <summary>
  /// Expection thrown when the SIM window has an unexpected message and takes down the whole flow
  /// </summary>
  public class UnexpectedMessageException : SIMOperationException
  {
    /// <summary>
    /// Set only by the two overloads that take a screen argument. It stays null from the other
    /// three, so readers must allow for a missing value.
    /// </summary>
    public string? Screen { get; }

    public UnexpectedMessageException()
        : base() { }

    public UnexpectedMessageException(string message)
        : base(message) { }

    public UnexpectedMessageException(string message, Exception innerException)
        : base(message, innerException) { }

    /// <summary>
    /// The screen argument comes last here and in the overload below, after the message and any
    /// inner exception.
    /// </summary>
    public UnexpectedMessageException(string message, Exception innerException, string screen)
        : base(message, innerException)
    {
      Screen = screen;
    }

    public UnexpectedMessageException(string message, string screen)
        : base(message)
    {
      Screen = screen;
    }
  }

  /// <summary>
  /// An exception is thrown in one of the SIMOperationException family. Keeping the GUI status is not guaranteed.
  /// It is most likely better to retry any tasks from the very beginning
  /// </summary>
  public class WindowNotFoundException : SIMOperationException
  {
    public WindowNotFoundException()
      : base() { }

    public WindowNotFoundException(string message)
      : base(message) { }

    public WindowNotFoundException(string message, Exception innerException)
      : base(message, innerException) { }

  }

  /// <summary>
  /// An exception that is thrown when the operation times out with status window not shown
  /// </summary>
  public class WindowWaitException : SIMOperationException
  {
    public WindowWaitException()
      : base() { }

    public WindowWaitException(string message)
      : base(message) { }

    public WindowWaitException(string message, Exception innerException)
      : base(message, innerException) { }
  }

    /// <summary>
    /// Derives from SIMOperationException but not from SIMDataException, so a handler for
    /// SIMDataException does not catch it.
    /// </summary>
    public class InconsistentDataException : SIMOperationException
    {
      public InconsistentDataException()
        : base() { }

      public InconsistentDataException(string message)
        : base(message) { }

      public InconsistentDataException(string message, Exception innerException)
        : base(message, innerException) { }
    }

  /// <summary>
  /// Exception thrown when there is an unexpected data or format, including data format inconsistence detected later in the flow
  /// </summary>
  public class SIMDataException : SIMOperationException
  {
    public SIMDataException()
      : base() { }

    public SIMDataException(string message)
      : base(message) { }

    public SIMDataException(string message, Exception innerException)
      : base(message, innerException) { }
  }

  /// <summary>
  /// Exceptions thrown during KitWindowManager operations
  /// This type of exceptions include exceptions thrown in operating the KitWindowManager windows
  /// </summary>
  public class KitWindowManagerDataException : ApplicationException
  {
    /// <summary>
    /// The enclosing class derives directly from ApplicationException, so SIMOperationException
    /// handlers let it through.
    /// </summary>
    public KitWindowManagerDataException()
      : base() { }

    public KitWindowManagerDataException(string message)
      : base(message) { }

    public KitWindowManagerDataException(string message, Exception innerException)
      : base(message, innerException) { }
  }

  /// <summary>
  /// Also outside the SIMOperationException family, so a retry decision for print failures needs
  /// its own catch.
  /// </summary>
  public class RetryablePrintException 
    : ApplicationException
  {
    public RetryablePrintException()
            : base() { }

    public RetryablePrintException(string message)
      : base(message) { }

    public RetryablePrintException(string message, Exception innerException)
      : base(message, innerException) { }
  }
}
