/*
 * Logging contract with error, debug, warning and information levels; each takes a format message
 * with params, and one error overload adds an exception.
 */
using System;

namespace KitWindowManager.Models
{
    public interface ILogger
    {
        void LogError(Exception exception, string message, params object[] @params);

        void LogError(string message, params object[] @params);

        void LogDebug(string message, params object[] @params);

        void LogWarning(string message, params object[] @params);

        void LogInformation(string message, params object[] @params);
    }
}
