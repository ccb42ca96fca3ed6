/*
 * An application exception that carries an optional OperationContext string. Only the two
 * constructors that take a context set it; otherwise it stays null and cannot change later.
 */
using System;

namespace KitWindowManager.Models
{
    public class OperationException : ApplicationException
    {
        public string OperationContext { get; }

        public OperationException() : base() { }

        public OperationException(string message) : base(message) { }

        public OperationException(string message, string context, Exception innerException) : base(message, innerException)
        {
            this.OperationContext = context;
        }

        public OperationException(string message, string context) : this(message)
        {
            this.OperationContext = context;
        }

    }
}
