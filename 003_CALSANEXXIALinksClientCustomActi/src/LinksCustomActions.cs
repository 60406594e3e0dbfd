/*
 * Creates desktop and Start Menu shortcuts to the application executable during installation and
 * deletes them during uninstallation. Install and Uninstall each take the shortcut name from the
 * SHORTCUT_NAME installer parameter, or a resource default, and build the same paths, so the two
 * sides must stay in step. Folder locations come from Windows Script Host. Failures are logged
 * and, unless the UILevel parameter marks the run as silent, shown as warnings without stopping
 * the installer.
 */
using System;
using System.Collections;
using System.Configuration.Install;
using System.ComponentModel;
using System.Windows.Forms;
using System.Reflection;
using System.IO;
using CALSANEX.XIA.Support;
using IWshRuntimeLibrary;
using CALSANEX.XIA.Links.Client.CustomActions.Resources;

namespace CALSANEX.XIA.Links.Client.CustomActions
{
    using CustomActions = Resources.CustomActions;

    /// <summary>
    /// RunInstaller(true) lets installer tooling find this class and run its Install and Uninstall
    /// overrides.
    /// </summary>
    [RunInstaller(true)]
    public class LinksCustomActions : Installer
    {

        public override void Install(IDictionary stateSaver)
        {
            // CreateShortcuts catches its own exceptions, so a shortcut failure never prevents
            // base.Install from running.
            CreateShortcuts();
            base.Install(stateSaver);
        }

        private void CreateShortcuts()
        {
            try
            {
                String shortcutName = Context.Parameters["SHORTCUT_NAME"];

                if (String.IsNullOrEmpty(shortcutName))
                {
                    shortcutName = CustomActions.XIALinks;
                }

                // The target is XIALinks.exe in the parent of this assembly's folder; for an
                // assembly in C:\App\bin the target is C:\App\XIALinks.exe.
                String target = String.Format("{0}\\XIALinks.exe", AppDir);
                String desktopFilePath = String.Format("{0}\\{1}.lnk", AllUsersDesktop, shortcutName);
                String startMenuFilePath = String.Format(@"{0}\PelroDor\XIA Links\{1}.lnk", AllUsersPrograms, shortcutName);

                // If the desktop shortcut throws, the Start Menu one is never attempted.
                CreateShortcut(desktopFilePath, target);
                CreateShortcut(startMenuFilePath, target);
            }
            catch (Exception ex)
            {
                Diagnostics.Log(ex.ToString());

                if (!IsSilent)
                {
                    MessageBox.Show(String.Format(CustomActions.ErrorCreatingShortcuts, ex.Message),
                        CustomActions.ErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                }
            }

        }

        public String AppDir
        {
            get
            {
                String assemblyDirectory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
                DirectoryInfo platformNeutralXiaBin = new DirectoryInfo(assemblyDirectory);

                // Parent is null when the assembly sits in a drive root, which raises an exception
                // that CreateShortcuts logs.
                return platformNeutralXiaBin.Parent.FullName;
            }
        }

        public String AllUsersPrograms
        {
            get
            {
                // A Windows Script Host special-folder name, resolved to the shared all-users
                // location rather than the current user's.
                Object specialFolder = "AllUsersPrograms";
                WshShellClass shell = new WshShellClass();
                return shell.SpecialFolders.Item(ref specialFolder).ToString();
            }
        }

        public String AllUsersDesktop
        {
            get
            {
                Object specialFolder = "AllUsersDesktop";
                WshShellClass shell = new WshShellClass();
                return shell.SpecialFolders.Item(ref specialFolder).ToString();
            }
        }

        private void CreateShortcut(String FilePath, String Target)
        {
            // Deleting an existing .lnk first means a reinstall replaces a stale shortcut instead
            // of reusing it.
            if (File.Exists(FilePath))
            {
                File.Delete(FilePath);
            }

            WshShell shell = new WshShellClass();
            WshShortcut shortcut = (WshShortcut)shell.CreateShortcut(FilePath);
            shortcut.TargetPath = Target;
            shortcut.WorkingDirectory = Path.GetDirectoryName(Target);
            // Window style 1 opens the target in a normal window.
            shortcut.WindowStyle = 1;
            shortcut.Save();
        }

        public override void Uninstall(IDictionary savedState)
        {
            DeleteShortcuts();
            base.Uninstall(savedState);
        }

        private void DeleteShortcuts()
        {
            try
            {
                String shortcutName = Context.Parameters["SHORTCUT_NAME"];

                if (String.IsNullOrEmpty(shortcutName))
                {
                    shortcutName = CustomActions.XIALinks;
                }

                // These paths must match those built in CreateShortcuts, or uninstall leaves
                // shortcuts behind.
                String desktopFilePath = String.Format("{0}\\{1}.lnk", AllUsersDesktop, shortcutName);
                String startMenuFilePath = String.Format(@"{0}\PelroDor\XIA Links\{1}.lnk", AllUsersPrograms, shortcutName);

                // If this delete throws, the Start Menu shortcut is left in place.
                File.Delete(desktopFilePath);
                File.Delete(startMenuFilePath);
            }
            catch (Exception ex)
            {
                Diagnostics.Log(ex.ToString());
                if (!IsSilent)
                {
                    MessageBox.Show(String.Format(CustomActions.ErrorDeletingShortcuts, ex.Message),
                        CustomActions.ErrorTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning);
                }
            }
        }

        public bool IsSilent
        {
            get
            {
                try
                {
                    String uiLevel = Context.Parameters["UILevel"];
                    // A missing or non-numeric UILevel makes int.Parse throw; the catch logs it
                    // and treats the run as interactive.
                    int value = int.Parse(uiLevel);

                    // A UILevel of 3 or lower counts as silent, so no message boxes appear.
                    if (value <= 3)
                    {
                        return true;
                    }

                    return false;
                }
                catch (Exception ex)
                {
                    Diagnostics.Log(ex.ToString());
                    return false;
                }
            }
        }
    }
}
