/*
 * Writes default mail-queue settings into an SMTPQ key under a vendor key in HKLM\SOFTWARE, and
 * does so only when the install commits. Commit first runs the base commit and then SaveQValues.
 * SaveQValues opens or creates each key level in turn, then writes folder paths under the
 * installing account's Documents folder along with two fixed options.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration.Install;
using System.Diagnostics;
using System.Resources;
using System.Security.AccessControl;
using System.Security.Permissions;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace CustomAction
{
    /// <summary>
    /// Marks this class so installer tools run it during setup.
    /// </summary>
    [RunInstaller(true)]
    public class Installer1 : Installer
    {
        private IContainer components;

        public Installer1()
        {
            InitializeComponent();
        }

        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            // Only managed disposal releases the designer container; the base class always gets
            // its call.
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            components = new Container();
        }

        private void SaveQValues()
        {
            Microsoft.Win32.RegistryKey localMachine; // always referes to HKLM registry
            Microsoft.Win32.RegistryKey software; //SOFTWARE
            Microsoft.Win32.RegistryKey softwareKey; //SOFTWARE\Chilkat Software, Inc
            Microsoft.Win32.RegistryKey Key; //SOFTWARE\Chilkat Software, Inc\SMTP queue
            string dir = "";

            localMachine = null;
            software = null;
            softwareKey = null;
            Key = null;

            localMachine = Microsoft.Win32.Registry.LocalMachine;
            software = localMachine.OpenSubKey("SOFTWARE", true);
            try
            {
                softwareKey = software.OpenSubKey("Chilkat Software, Inc.", true);
            }
            catch (Exception ex)
            {
                // Records and then clears the Visual Basic error state, so a failed open leaves
                // softwareKey null and the create step below runs.
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }

            if (softwareKey == null)
            {
                try
                {
                    softwareKey = software.CreateSubKey("Chilkat Software, Inc.");
                }
                catch (Exception ex2)
                {
                    ProjectData.SetProjectError(ex2);
                    ProjectData.ClearProjectError();
                }
            }

            // If softwareKey is still null, this call throws and the catch swallows it, so Key
            // stays null and the failure surfaces at the SMTPQ create step.
            try
            {
                Key = softwareKey.OpenSubKey("SMTPQ", true);
            }
            catch (Exception ex3)
            {
                ProjectData.SetProjectError(ex3);
                ProjectData.ClearProjectError();
            }

            if (Key == null)
            {
                try
                {
                    // Only this failure is shown to the user; it is then thrown again, so the commit
                    // fails with its cause.
                    Key = softwareKey.CreateSubKey("SMTPQ");
                }
                catch (Exception ex4)
                {
                    ProjectData.SetProjectError(ex4);
                    var ex = ex4;
                    Interaction.MsgBox(ex.Message);
                    ProjectData.ClearProjectError();
                    // Key is null here, so only the two parent keys that may be open get closed
                    // before the rethrow.
                    if (softwareKey != null) softwareKey.Close();
                    if (software != null) software.Close();
                    throw;
                }
            }

            // For a Documents path of C:\Docs, this gives C:\Docs\EMP\, so the queue folder
            // becomes C:\Docs\EMP\queue.
            dir = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\\EMP\\";

            // Set defaults that control where queued messages are saved.
            // i.e. Queue Dir, Log Dir, Sent Dir, Undelivered Dir
            Key.SetValue("QueueDir", dir + "queue");
            Key.SetValue("LogDir", dir + "log");
            Key.SetValue("SentDir", dir + "sent");
            Key.SetValue("UndelivDir", dir + "undeliverable");
            // Numbers and flags are stored as strings, so a reader must parse "20" and compare
            // against "yes".
            Key.SetValue("MaxThreads", "20");
            Key.SetValue("SaveSent", "yes");
            // Keys are closed from the innermost level outward.
            Key.Close();
            softwareKey.Close();
            software.Close();
        }

        [SecurityPermission(SecurityAction.Demand)]
        public override void Commit(System.Collections.IDictionary savedState)
        {
            // The base commit runs before the registry write, so an exception from SaveQValues
            // still makes this commit fail.
            base.Commit(savedState);
            SaveQValues();
        }
    }
}
