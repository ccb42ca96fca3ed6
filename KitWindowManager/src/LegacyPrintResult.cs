/*
 * Holds a legacy print outcome (result, error message and source), with a Spanish-labelled
 * ToString.
 */
namespace KitWindowManager
{
    public class LegacyPrintResult
    {
        public string Result { get; set; }
        public string errorMessage { get; set; }
        public string Source { get; set; }

        public override string ToString()
        {
            return $"Resultado: '{Result}', Error: '{errorMessage}', Origen: '{Source}'";
        }

        /// <summary>
        /// A null or empty errorMessage counts as success.
        /// </summary>
        public bool HasError => !string.IsNullOrEmpty(errorMessage);
    }
}
