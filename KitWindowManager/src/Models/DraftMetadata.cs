/*
 * Carries the status summary of one draft declaration, built row by row in
 * DraftsRepository.FindMetaData. DeclareDocuments starts as false and HasInvalidArticles as true
 * until the repository sets them.
 */
namespace KitWindowManager.Models
{
    public class DraftMetadata
    {
        /// <summary>
        /// Static and writable. Its value matches the NART '0000' literal that FindMetaData leaves
        /// out of the invalid-article list.
        /// </summary>
        public static string CoverArticleId = "0000";
        public string CodAdu { get; set; }
        public string Agent { get; set; }
        public string Iddt { get; set; }
        public bool? DeclareIB { get; set; }
        public bool? DeclareDocuments { get; set; } = false;
        public int ArticleCount { get; set; }
        public string Regime { get; set; }

        public int SubItemsCount { get; set; }
        public bool ValidBulk { get; set; }
        public bool ValidIB { get; set; }
        public bool ValidCover { get; set; }
        public string InvalidArticles { get; set; }
        public string ManifestId { get; set; }
        public bool HasInvalidArticles { get; set; } = true;
    }
}
