/*
 * Runs the installer's Install and then Commit with one shared state table, then reads the
 * resulting HKLM key and checks four folder paths under the user's Personal folder and two fixed
 * setting strings.
 */
using System;
using System.Collections;
using System.IO;
using Microsoft.Win32;
using Xunit;

public class InstallerTests
{
    [Fact]
    public void CommitWritesTheQueueDefaults()
    {
        // HKLM lands under MONO_REGISTRY_PATH; the test runs with it pointing at a scratch folder (see .ci/run)
        Assert.False(string.IsNullOrEmpty(Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")));
        var installer = new CustomAction.Installer1();
        var state = new Hashtable();
        installer.Install(state);
        installer.Commit(state);

        // Built with literal backslashes. For a Personal folder P the expected queue path is
        // P\EMP\queue, so stored values must use these separators.
        var dir = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\\EMP\\";
        using (var key = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Chilkat Software, Inc.\SMTPQ"))
        {
            Assert.Equal(dir + "queue", key.GetValue("QueueDir"));
            Assert.Equal(dir + "log", key.GetValue("LogDir"));
            Assert.Equal(dir + "sent", key.GetValue("SentDir"));
            Assert.Equal(dir + "undeliverable", key.GetValue("UndelivDir"));
            // Compared as strings, so a numeric registry value 20 would not match "20".
            Assert.Equal("20", key.GetValue("MaxThreads"));
            Assert.Equal("yes", key.GetValue("SaveSent"));
        }
    }
}
