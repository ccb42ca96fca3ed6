/*
 * Loads the saved profiles from the ArancelActionsService into a combo box and, when one is
 * picked, fills the list view with one row per recorded action: its message, a label for its kind,
 * and the answer it replays. Checked rows can be removed from the selected profile, which is then
 * saved back through SaveProfile, or a whole profile can be deleted and the full set written
 * through UpdateProfiles. Import from a .sfrtk or JSON backup, and export, go through
 * ProfilesSelectorForm; after an OK result the combo is rebuilt from the service. Every rebuild
 * detaches the selection handler so resetting the data source does not refill the list.
 */
namespace KitWindowManager.UI
{
    using AutomationLib;
    using KitWindowManager.Models;
    using KitWindowManager.Services;
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Windows.Forms;
    using Newtonsoft.Json;
    using System.IO;
    using KitWindowManager.Extensions;
    public partial class ShowProfilesForm : Form
    {
        /// <summary>
        /// Every read and write of profile data goes through this service; the form itself touches
        /// files only to read import backups.
        /// </summary>
        private readonly ArancelActionsService ara;
        /// <summary>
        /// In-memory set that the combo was built from; the clean and delete handlers edit it in
        /// place before passing it back to the service.
        /// </summary>
        private Profiles profiles;
        public ShowProfilesForm(ArancelActionsService ara)
        {
            this.InitializeComponent();
            this.ara = ara;
            // Runs before the selection handler is attached, so the initial load and its reset to
            // index -1 never trigger a list refill.
            SetProfileCombo();
            this.btnExit.Visible = false;
            this.pnlTop.Visible = false;

            cboProfile.SelectedIndexChanged += cboProfile_SelectedIndexChanged;
        }

        private void pnlTop_MouseDown(object sender, MouseEventArgs e)
        {
            // Mouse capture is released before the move call so the window, not the pressed panel,
            // follows the drag.
            WindowAutomation.ReleaseCapture();
            WindowAutomation.MoveForm(Handle);
        }

        #region "Buttons events"

        private void btnNext_Click(object sender, EventArgs e) => Close();

        #endregion

        #region "ListView"

        /// <summary>
        /// Each AraAction is turned into a row by the lambda below; a null entry yields null, and a
        /// null list leaves the view as it was.
        /// </summary>
        private async void ChargeListView(List<AraAction> interactions)
        {
            if (interactions is not null)
            {
                await this.lvResponses.PopulateListViewAsync(x =>
                {
                    if (x is null) return null;

                    ListViewItem item = new ListViewItem(x.Message);
                    if (x.ArancelActionType == ArancelActionType.Option)
                    {
                        // For options, Message holds a JSON array of texts and Response the chosen
                        // index as text, with "-1" meaning none; Message ["A","B"] with Response
                        // "1" shows "Seleccionar 'B'".
                        List<string> options = JsonConvert.DeserializeObject<List<string>>(x.Message);
                        item.SubItems.Add("Seleccion de una opcion");
                        if (x.Response?.ToString() == "-1")
                        {
                            item.SubItems.Add("Presionar No seleccionar ninguna");
                        }
                        else
                        {
                            item.SubItems.Add($"Seleccionar '{options[int.Parse(x.Response?.ToString())]}'.{Environment.NewLine}Presionar Seleccionar la opción marcada");
                        }
                    }
                    else if (x.ArancelActionType == ArancelActionType.Question)
                    {
                        item.SubItems.Add("Pregunta del arancel");
                        // A response that does not parse as a bool leaves false, so it shows
                        // "Presionar No".
                        _ = bool.TryParse(x.Response?.ToString(), out bool response);
                        item.SubItems.Add($"Presionar {(response ? "Si" : "No")}");
                    }
                    else if (x.ArancelActionType == ArancelActionType.Message)
                    {
                        item.SubItems.Add("Mensaje al Declarante");
                        // The parsed value is not used; a message row always shows "Presionar Ok".
                        _ = bool.TryParse(x.Response?.ToString(), out bool response);
                        item.SubItems.Add("Presionar Ok");
                    }
                    else if (x.ArancelActionType == ArancelActionType.ComplementaryInfo)
                    {
                        item.SubItems.Add("Ingreso de dato complementario");
                        string response = x.Response?.ToString();
                        item.SubItems.Add($"Ingresar {response}");
                    }
                    else
                    {
                        // Any other action type throws instead of adding a partial row.
                        throw new KitWindowManagerServiceException($"La accion {x.ArancelActionType} no esta soportada.");
                    }
                    // The ID lands in a fourth subitem beyond the three designer columns;
                    // btnCleanResponses_Click matches checked rows to actions through SubItems[3].
                    item.SubItems.Add(x.ID);

                    return item;
                }, interactions);
            }
        }

        #endregion

        #region "Combos"

        public List<object> FormatProfiles(List<Profile> lst)
        {
            // Both value and description are the profile name, matching the DisplayMember and
            // ValueMember set in SetProfileCombo.
            List<object> hold = new List<object>();

            hold.AddRange(lst.Select(d =>
                new { value = d.ProfileName, description = d.ProfileName }));

            return hold;
        }

        public void SetProfileCombo()
        {
            // Replaces the profiles field with a fresh load, so any earlier in-memory edits are
            // dropped in favour of what the service returns.
            profiles = ara.GetAllProfiles();
            cboProfile.BeginUpdate();
            cboProfile.DisplayMember = "description";
            cboProfile.ValueMember = "value";
            cboProfile.Enabled = true;
            // With no profiles the data source is cleared rather than bound to an empty list.
            cboProfile.DataSource = (profiles.ListOfProfiles.Count > 0) ? FormatProfiles(profiles.ListOfProfiles) : null;
            // Leaves nothing chosen after each rebuild, so the list stays empty until the user
            // picks a profile.
            cboProfile.SelectedIndex = -1;
            cboProfile.EndUpdate();
        }

        #endregion

        #region "Combo events"

        private void cboProfile_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Index -1, as after a rebuild, is ignored; a name not found or a profile without
            // responses shows an empty list.
            if (cboProfile.SelectedIndex > -1)
            {
                if (cboProfile.SelectedValue is not null)
                {
                    Profile profile = profiles.ListOfProfiles.Find(z => z.ProfileName == cboProfile.SelectedValue.ToString());
                    ChargeListView(profile?.Responses ?? new List<AraAction>());
                }
                else
                {
                    ChargeListView(new List<AraAction>());
                }
            }

        }

        #endregion

        private void btnCleanResponses_Click(object sender, EventArgs e)
        {
            if (cboProfile.SelectedIndex > -1)
            {
                QuestionMessageForm form = new QuestionMessageForm("¿Esta seguro de que desea eliminar las respuesta/s seleccionada/s?", false);
                if (form.ShowDialog() == DialogResult.Yes)
                {
                    // Only checked rows count; selection and focus are ignored.
                    List<ListViewItem> responsesSelectedToClean = lvResponses.Items.Cast<ListViewItem>().ToList().FindAll(z => z.Checked);
                    // With nothing checked, nothing is saved even after the user confirmed.
                    if (responsesSelectedToClean.Count > 0)
                    {
                        Profile profile = profiles.ListOfProfiles.Find(z => z.ProfileName == cboProfile.SelectedValue.ToString());

                        // Removes every action whose ID equals the hidden ID column of a checked
                        // row, then the remaining list is saved whole under the same name.
                        profile.Responses.RemoveAll(z => responsesSelectedToClean.Exists(r => r.SubItems[3].Text == z.ID));

                        ara.SaveProfile(new DraftExtras()
                        {
                            ProfileName = profile.ProfileName,
                            TemplateInteractions = profile.Responses
                        });
                        // Redraws from the edited list instead of reloading from the service.
                        ChargeListView(profile.Responses);
                    }
                }
            }

        }

        private void btnDeleteProfile_Click(object sender, EventArgs e)
        {
            if (cboProfile.SelectedIndex > -1)
            {
                QuestionMessageForm form = new QuestionMessageForm("¿Esta seguro de que desea eliminar el perfil seleccionado?", false);
                if (form.ShowDialog() == DialogResult.Yes)
                {
                    // Removes every profile with the selected name, duplicates included, before
                    // the whole set is written back.
                    profiles.ListOfProfiles.RemoveAll(z => z.ProfileName == cboProfile.SelectedValue.ToString());
                    ara.UpdateProfiles(profiles);
                    lvResponses.Items.Clear();
                    // The handler is detached around the rebuild and reattached afterwards, the
                    // same pattern used after import and export.
                    cboProfile.SelectedIndexChanged -= cboProfile_SelectedIndexChanged;
                    SetProfileCombo();
                    cboProfile.SelectedIndexChanged += cboProfile_SelectedIndexChanged;
                }
            }
        }

        private void btnImportRtkProfiles_Click(object sender, EventArgs e)
        {
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.Multiselect = false;
            openFileDialog.Title = "Seleccione backup del solvelix";
            openFileDialog.Filter = "Solvelix BAK|*.sfrtk";

            if (openFileDialog.ShowDialog() == DialogResult.OK)
            {
                if (!File.Exists(openFileDialog.FileName))
                    throw new KitWindowManagerServiceException($"El archivo {openFileDialog.FileName} no existe.");

                // This local list shadows the profiles field, which is why the field is reached
                // through this.profiles below.
                List<Profile> profiles = ara.TransformProfilesToJson(File.ReadAllBytes(openFileDialog.FileName));
                // Duplicate messages are collapsed before the user sees the selector, so each
                // message keeps one answer.
                RemoveDuplicatedMessage(profiles);
                if (profiles.Count() > 0)
                {
                    ProfilesSelectorForm profilesSelectorForm = new ProfilesSelectorForm(profiles, ara, ProfilesSelectorForm.SOURCE.SOLVELIX, ProfilesSelectorForm.OPERATION.IMPORT);
                    profilesSelectorForm.ShowDialog();
                    if (profilesSelectorForm.DialogResult == DialogResult.OK)
                    {
                        Profiles newProfiles = ara.GetAllProfiles();
                        // Overwritten right away by the reload inside SetProfileCombo.
                        this.profiles.ListOfProfiles = newProfiles.ListOfProfiles;

                        lvResponses.Items.Clear();
                        cboProfile.SelectedIndexChanged -= this.cboProfile_SelectedIndexChanged;
                        SetProfileCombo();
                        cboProfile.SelectedIndexChanged += this.cboProfile_SelectedIndexChanged;
                    }
                }
                else
                {
                    // A backup that yields no profiles is reported as an error instead of opening
                    // an empty selector.
                    throw new KitWindowManagerServiceException("No se encontraron perfiles para importar");
                }
            }
        }

        private void btnExportProfiles_Click(object sender, EventArgs e)
        {
            // The selector receives a fresh list from the service, not the field shown in the
            // combo.
            ProfilesSelectorForm profilesSelectorForm = new ProfilesSelectorForm(ara.GetAllProfiles().ListOfProfiles, ara, ProfilesSelectorForm.SOURCE.WELBETO, ProfilesSelectorForm.OPERATION.EXPORT);
            profilesSelectorForm.ShowDialog();
            if (profilesSelectorForm.DialogResult == DialogResult.OK)
            {
                lvResponses.Items.Clear();
                cboProfile.SelectedIndexChanged -= this.cboProfile_SelectedIndexChanged;
                SetProfileCombo();
                cboProfile.SelectedIndexChanged += this.cboProfile_SelectedIndexChanged;
            }
        }

        private void btnImportProfiles_Click(object sender, EventArgs e)
        {
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.Multiselect = false;
            openFileDialog.Title = "Seleccione backup del WelbeTo";
            openFileDialog.Filter = "WelbeTo BAK|*.json";

            if (openFileDialog.ShowDialog() == DialogResult.OK)
            {
                if (!File.Exists(openFileDialog.FileName))
                    throw new KitWindowManagerServiceException($"El archivo {openFileDialog.FileName} no existe.");

                // The JSON backup is read as a list of Profile objects; unlike the Solvelix path,
                // duplicate messages are not collapsed.
                List<Profile> profiles = JsonConvert.DeserializeObject<List<Profile>>(File.ReadAllText(openFileDialog.FileName));
                if (profiles.Count() > 0)
                {
                    ProfilesSelectorForm profilesSelectorForm = new ProfilesSelectorForm(profiles, ara, ProfilesSelectorForm.SOURCE.WELBETO, ProfilesSelectorForm.OPERATION.IMPORT);
                    profilesSelectorForm.ShowDialog();
                    if (profilesSelectorForm.DialogResult == DialogResult.OK)
                    {
                        Profiles newProfiles = ara.GetAllProfiles();
                        this.profiles.ListOfProfiles = newProfiles.ListOfProfiles;

                        lvResponses.Items.Clear();
                        cboProfile.SelectedIndexChanged -= this.cboProfile_SelectedIndexChanged;
                        SetProfileCombo();
                        cboProfile.SelectedIndexChanged += this.cboProfile_SelectedIndexChanged;
                    }
                }
                else
                {
                    throw new KitWindowManagerServiceException("No se encontraron perfiles para importar");
                }
            }
        }

        /// <summary>
        /// For each message seen more than once, keeps only its last action and moves it to the
        /// end: [A1, B, A2] becomes [B, A2].
        /// </summary>
        private void RemoveDuplicatedMessage(List<Profile> messages)
        {
            foreach (Profile profile in messages)
            {
                foreach (string message in profile.Responses.GroupBy(x => x.Message).Where(g => g.Count() > 1).Select(y => y.Key).ToList())
                {
                    AraAction mainInteraction = profile.Responses.Where(it => it.Message == message).Last();
                    profile.Responses.RemoveAll(it => it.Message == message);
                    profile.Responses.Add(mainInteraction);
                }
            }
        }
    }
}
