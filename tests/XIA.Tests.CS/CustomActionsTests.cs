using System;
using System.Collections;
using System.Configuration.Install;
using System.IO;
using CALSANEX.XIA.Links.Client.CustomActions;
using IWshRuntimeLibrary;
using Xunit;

namespace XIA.Tests.CS
{
    /// <summary>
    /// The client setup's custom action, run as the setup host runs it (Context set, then Install
    /// or Uninstall), with the shell's special folders in a folder of the test's own.
    /// </summary>
    public class CustomActionsTests
    {
        private readonly string Folders = Path.Combine(Path.GetTempPath(), "xia-wsh-" + Guid.NewGuid().ToString("N"));

        private LinksCustomActions Setup(string shortcutName)
        {
            Environment.SetEnvironmentVariable("WSH_SPECIAL_FOLDERS", Folders);
            var setup = new LinksCustomActions();
            setup.Context = new InstallContext(null, new string[0]);
            setup.Context.Parameters["UILevel"] = "2";
            if (shortcutName != null) setup.Context.Parameters["SHORTCUT_NAME"] = shortcutName;
            return setup;
        }

        private string Desktop(string name) { return Path.Combine(Folders, "AllUsersDesktop", name + ".lnk"); }
        private string Programs(string name) { return Path.Combine(Folders, "AllUsersPrograms", "PelroDor", "XIA Links", name + ".lnk"); }

        [Fact]
        public void InstallCreatesBothShortcutsAndUninstallRemovesThem()
        {
            Setup("Links").Install(new Hashtable());
            Assert.True(File.Exists(Desktop("Links")));
            Assert.True(File.Exists(Programs("Links")));

            var shortcut = (WshShortcut)new WshShell().CreateShortcut(Desktop("Links"));
            string appDir = new DirectoryInfo(Path.GetDirectoryName(typeof(LinksCustomActions).Assembly.Location)).Parent.FullName;
            Assert.Equal(appDir + "\\XIALinks.exe", shortcut.TargetPath);
            Assert.Equal(1, shortcut.WindowStyle);

            Setup("Links").Uninstall(new Hashtable());
            Assert.False(File.Exists(Desktop("Links")));
            Assert.False(File.Exists(Programs("Links")));
        }

        [Fact]
        public void WithoutAShortcutNameTheProductNameIsUsed()
        {
            Setup(null).Install(new Hashtable());
            Assert.True(File.Exists(Desktop("XIA Links")));
            Assert.True(File.Exists(Programs("XIA Links")));
        }
    }
}
