/*
 * Custom uninstall step for a Windows Installer-based setup, run through the
 * System.Configuration.Install framework. Install and Commit only defer to the base Installer.
 * Uninstall first lets the base class finish, then looks for the application's folder under the
 * machine-wide CommonApplicationData path. If that folder exists, the user chooses between
 * deleting all of it or keeping only its Data subfolder.
 */
using System;
using System.Collections.Generic;
using System.Configuration.Install;
using System.Collections;
using System.Windows.Forms;
using System.ComponentModel;
using System.IO;

namespace C1InstallerClass
{
    /// <summary>
    /// RunInstaller(true) lets installer tools that scan this assembly find and run the class as a
    /// custom action.
    /// </summary>
    [RunInstaller(true)]
    public class C1Installer : Installer
    {
        /// <summary>
        /// Filled by InitializeComponent and released in Dispose.
        /// </summary>
        private IContainer components = null;

        /// <summary> 
        /// Clean up any resources being used.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // Components are released only on an explicit Dispose, not from a finalizer, and only
            // if the container was created.
            if (disposing && components != null) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Component Designer generated code

        /// <summary> 
        /// Required method for Designer support - do not modify 
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent() {
            components = new System.ComponentModel.Container();
        }

        #endregion

        /// <summary>
        /// InitializeComponent must run here so that components exists before Dispose can be
        /// called.
        /// </summary>
        public C1Installer()
        {
            InitializeComponent();
        }

        /// <summary>
        /// This is a pass-through, so install-time behaviour comes entirely from the base class.
        /// </summary>
        public override void Install(IDictionary stateSaver)
        {
            base.Install(stateSaver);
        }

        public override void Commit(IDictionary savedState)
        {
            base.Commit(savedState);
        }

        /// <summary>
        /// The prompts below are shown only after the base uninstall has completed.
        /// </summary>
        public override void Uninstall(IDictionary savedState)
        {
            // Call the method of the base class to finish
            // the uninstall process.
            base.Uninstall(savedState);

            // If the folder is absent, no prompt is shown and the uninstall ends quietly.
            if (Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\\Braneria\\HomeStuff"))
            {
                // Answering Yes keeps the Data subfolder and answering No removes everything.
                DialogResult result = MessageBox.Show("Would you like to keep your data file, photos and receipts from " +
                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\\Braneria\\HomeStuff" + "?", "Cleanup", MessageBoxButtons.YesNo);

                // This is a recursive delete of the whole folder, including Data.
                if (result == DialogResult.No)
                {
                    // Delete entire directory
                    Directory.Delete(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) +
                        "\\Braneria\\HomeStuff", true);
                }

                if (result == DialogResult.Yes)
                {
                    // Delete all images and receipts, leaving the Data directory
                    String[] DirEntries = Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) +
                        "\\Braneria\\HomeStuff");

                    // Only immediate subfolders are listed, and each one except Data is removed
                    // with all its contents.
                    foreach (String DirEntry in DirEntries)
                    {
                        // Only the subfolder named exactly Data is kept.
                        if (Path.GetFileName(DirEntry) != "Data")
                        {
                            // A failure is reported per folder and the loop continues, so the
                            // remaining folders are still attempted.
                            try
                            {
                                Directory.Delete(DirEntry, true);
                            }
                            catch (Exception)
                            {
                                MessageBox.Show("Could not delete directory: " + DirEntry);
                            }
                        }
                    }

                    // GetFiles is non-recursive, so only files directly in the folder are deleted,
                    // and files inside Data stay untouched.
                    String[] FileEntries = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) +
                        "\\Braneria\\HomeStuff");

                    foreach (String FileEntry in FileEntries)
                    {
                        try
                        {
                            File.Delete(FileEntry);
                        }
                        catch (Exception)
                        {
                            MessageBox.Show("Could not delete file: " + FileEntry);
                        }
                    }

                    // This message is shown even if some deletions above failed.
                    MessageBox.Show("The database, pictures and receipts have been kept intact. You can find them in: " +
                        Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\\Braneria\\HomeStuff" +
                        "\\Data");
                }
            }
        }
    }
}
