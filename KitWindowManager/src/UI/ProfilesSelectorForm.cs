using KitWindowManager.Models;
using KitWindowManager.Services;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace KitWindowManager.UI
{
    /// <summary>
    /// Lets the user tick the profiles to import (each saved through ArancelActionsService, which
    /// replaces a stored profile of the same name) or to export (written as a JSON array of
    /// profiles, the file that the WelbeTo import reads). DialogResult is OK once done.
    /// </summary>
    public class ProfilesSelectorForm : CustomDialog
    {
        public enum SOURCE { SOLVELIX, WELBETO }

        public enum OPERATION { IMPORT, EXPORT }

        private readonly List<Profile> profiles;
        private readonly ArancelActionsService ara;
        private readonly OPERATION operation;
        private readonly CheckedListBox lstProfiles = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true };

        public ProfilesSelectorForm(List<Profile> profiles, ArancelActionsService ara, SOURCE source, OPERATION operation)
        {
            this.profiles = profiles;
            this.ara = ara;
            this.operation = operation;
            Text = (operation == OPERATION.IMPORT ? "Importar perfiles de " : "Exportar perfiles de ") + (source == SOURCE.SOLVELIX ? "Solvelix" : "WelbeTo");
            Size = new System.Drawing.Size(420, 420);
            lstProfiles.Items.AddRange(profiles.Select(p => (object)p.ProfileName).ToArray());
            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 40, FlowDirection = FlowDirection.RightToLeft };
            var btnCancel = new Button { Text = "&Cancelar", DialogResult = DialogResult.Cancel };
            var btnAccept = new Button { Text = "&Aceptar" };
            btnAccept.Click += btnAccept_Click;
            buttons.Controls.Add(btnCancel);
            buttons.Controls.Add(btnAccept);
            Controls.Add(lstProfiles);
            Controls.Add(buttons);
        }

        private void btnAccept_Click(object sender, EventArgs e)
        {
            List<Profile> selected = lstProfiles.CheckedIndices.Cast<int>().Select(i => profiles[i]).ToList();
            if (selected.Count == 0) return;
            if (operation == OPERATION.IMPORT)
            {
                foreach (Profile profile in selected)
                {
                    ara.SaveProfile(new DraftExtras { ProfileName = profile.ProfileName, TemplateInteractions = profile.Responses });
                }
            }
            else
            {
                var saveFileDialog = new SaveFileDialog { Title = "Guardar backup del WelbeTo", Filter = "WelbeTo BAK|*.json" };
                if (saveFileDialog.ShowDialog() != DialogResult.OK) return;
                File.WriteAllText(saveFileDialog.FileName, JsonConvert.SerializeObject(selected));
            }
            DialogResult = DialogResult.OK;
        }
    }
}
