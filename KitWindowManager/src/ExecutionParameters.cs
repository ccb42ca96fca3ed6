/*
 * Carries one run's inputs: an executable name, a boolean callback, and a default-created
 * configuration.
 */
using System;

namespace KitWindowManager
{
    public class ExecutionParameters
    {
        public string KitExeName { get; set; }
        public Action<bool> ActionToExecuteWithExistsArticlesValidationWindow { get; set; }
        public Config.AppConfig AppConfig { get; set; } = new Config.AppConfig();
    }
}
