/*
 * Holds two connection strings and window wait, poll and thread sleep timings, with defaults of
 * 15000, 1000, 500 and 100.
 */
namespace KitWindowManager.Config
{
    public class AppConfig
    {
        public string ConnectionStringNet { get; set; }

        public string ConnectionStringVB6 { get; set; }

        public int WindowWaitTimeout { get; set; } = 15000;

        public int WindowMinWaitTimeout { get; set; } = 1000;

        public int WindowPollInterval { get; set; } = 500;

        public int ThreadSleepTimeout { get; set; } = 100;
    }
}
