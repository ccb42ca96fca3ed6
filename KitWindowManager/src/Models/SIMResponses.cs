/*
 * Collects the results of processing a draft: responses per item for the draft and for articles,
 * import-file errors, one processing error, PDF bytes, the draft id and metadata. The collections
 * stay null until their first add, which creates them.
 */
using System.Collections.Generic;

namespace KitWindowManager.Models
{
    public class SIMResponses
    {
        public Dictionary<string, List<AraAction>> DraftResponses { get; set; }

        public Dictionary<string, List<AraAction>> ArticleResponses { get; set; }

        public List<ImportFileError> ImportFileErrors { get; set; }

        public ProcessingError ProcessError { get; set; }

        public byte[] PDF { get; set; }

        public string IdDraft { get; set; }

        public DraftMetadata Draft { get; set; }


        /// <summary>
        /// Actions for the same item accumulate in one list, in the order they were added. For
        /// example, two calls with item "5" leave two entries in DraftResponses["5"].
        /// </summary>
        public void AddDraftResponse(string item, AraAction action)
        {
            if (DraftResponses == null)
            {
                DraftResponses = new Dictionary<string, List<AraAction>>();
            }
            if (!DraftResponses.ContainsKey(item))
            {
                DraftResponses.Add(item, new List<AraAction>());
            }
            DraftResponses[item].Add(action);
        }

        public void AddArticleResponse(string item, AraAction action)
        {
            if (ArticleResponses == null)
            {
                ArticleResponses = new Dictionary<string, List<AraAction>>();
            }
            if (!ArticleResponses.ContainsKey(item))
            {
                ArticleResponses.Add(item, new List<AraAction>());
            }
            ArticleResponses[item].Add(action);
        }

        /// <summary>
        /// Errors are appended as given, and duplicates are kept.
        /// </summary>
        public void AddImportFileError(ImportFileError err)
        {
            if (ImportFileErrors == null)
            {
                ImportFileErrors = new List<ImportFileError>();
            }
            ImportFileErrors.Add(err);
        }

    }
}
