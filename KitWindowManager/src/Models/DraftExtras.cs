/*
 * Options carried with a draft: a profile name, two interaction lists, the draft id, a flag for
 * bulk validation, and a callback that receives an IntPtr before article validation.
 */
using System;
using System.Collections.Generic;

namespace KitWindowManager.Models
{
    public class DraftExtras
    {
        public string ProfileName { get; set; }

        public List<ArancelInteraction> Interactions { get; set; }

        public List<AraAction> TemplateInteractions { get; set; }

        public bool? ExcludeBulkValidation { get; set; } = false;

        public string DraftID { get; set; }

        public Action<IntPtr> ActionToExecuteBeforeArticlesValidation { get; set; } 
    }
}
