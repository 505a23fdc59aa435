/*
 * Implements a window that looks for running script or listed-name processes, ends them, removes
 * their startup registry entries, and then deletes the found files and the shortcuts at the roots
 * of the drives they sit on. The drive list in ListView1 and the profile choice in ComboBox1 drive
 * each other through their change handlers, and the checked drives decide which roots
 * buttonScan_Click searches for script files. A scan first sets wsRunning or ORunning from the
 * process list or from the In-depth checkbox. It takes the script branch if wsRunning is set, or
 * the named-process branch if only ORunning is, collecting paths into VirusPaths before cleaning
 * each path's drive root and resetting its state. Failures along the way go into ErrorList, which
 * the View Errors button swaps into ListBox1 and the Save button writes out, while a relaunch as
 * administrator carries the checked drives over through chki.txt.
 */
using Microsoft.Win32;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using System.Security.Principal;
using System.Windows.Forms;

namespace WindowsFormsApplication1
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Win32 button message that shows the UAC shield icon on a button; AddShieldToScanAsButton
        /// sends it with a nonzero lParam to turn the icon on.
        /// </summary>
        private const int BCM_SETSHIELD = 0x160c;
        /// <summary>
        /// Counts failed attempts to end a wscript process within one scan: 1 leads to ending
        /// explorer and retrying, 2 ends the program, and any nonzero value restarts explorer at
        /// the end of the scan. It is reset to 0 after each scan.
        /// </summary>
        private int ErrorCount;
        /// <summary>
        /// Built anew on every scan. Entries carry their extension, which is stripped before
        /// comparing with process names but kept when matched against Run value names or joined to
        /// folder paths.
        /// </summary>
        private List<string> ListOfVirusToScanFor;
        /// <summary>
        /// Created once in Form1_Load and only appended to afterwards, so messages from every scan
        /// and drive reload accumulate until the program exits.
        /// </summary>
        private List<string> ErrorList;
        /// <summary>
        /// Wildcard patterns for script files; the same entries, with the leading '*' trimmed,
        /// become the extensions searched for in Run value data.
        /// </summary>
        private List<string> VbList;
        /// <summary>
        /// Paths collected during a scan, possibly with repeats; the cleanup phase deletes each one
        /// and cleans its drive root, then the list is replaced with an empty one.
        /// </summary>
        private List<string> VirusPaths = new List<string>();
        /// <summary>
        /// Set when a wscript process is seen or by the In-depth checkbox; when true, the script
        /// branch of the scan runs and the named-process branch is skipped.
        /// </summary>
        private bool wsRunning;
        /// <summary>
        /// Set when a tmp*.tmp process or a process named after a list entry is running, or by the
        /// In-depth checkbox; it only selects its branch while wsRunning is false.
        /// </summary>
        private bool ORunning;
        /// <summary>
        /// Tracks the View Errors button's two states: 1 shows the error list, and 2 restores the
        /// drive list and goes back to 0.
        /// </summary>
        private int NoOfClick;
        /// <summary>
        /// chki.txt beside the executable, holding one checked drive's item text per line for an
        /// elevated relaunch to restore.
        /// </summary>
        private string savecheckedfiles = Path.GetDirectoryName(Application.ExecutablePath) + @"\chki.txt";
        /// <summary>
        /// Set only after an elevated copy has been started, so that closing this instance hands
        /// the checked drives over to it.
        /// </summary>
        private bool isElevated;

        /// <summary>
        /// SendMessage imported with uint message parameters; it is used here only for the shield
        /// message.
        /// </summary>
        [DllImport("user32.dll", EntryPoint = "SendMessage")]
        public static extern IntPtr SendMessage(IntPtr hwnd, uint msg, uint wParam, uint lParam);

        //--------------------------------------------------------------
        public Form1()
        {
            InitializeComponent();
        }
        //--------------------------------------------------------------
        public static void AddShieldToScanAsButton(Button btn)
        {
            // An lParam of 0xFFFFFFFF is nonzero, which tells the button to show the shield;
            // reading btn.Handle makes the native button exist before the message is sent.
            SendMessage(btn.Handle, BCM_SETSHIELD, 0, 0xFFFFFFFF);
        }
        //-----------------------------------------------------------------
        private void Form1_Load(object sender, EventArgs e)
        {
            // Must exist before the drive loop, which records volume label failures here.
            ErrorList = new List<string>();

            // GetLogicalDrives yields roots such as "C:\", so each item text is the root followed
            // directly by the label; for example, "E:\" and "MYUSB" give "E:\MYUSB".
            foreach (string AvailableDrive in Environment.GetLogicalDrives())//add all our USB
            {
                // Drives that are not ready and optical drives are left out of the list entirely.
                if (new DriveInfo(AvailableDrive).IsReady && new DriveInfo(AvailableDrive).DriveType != DriveType.CDRom)
                {
                    try
                    {
                        // Reading VolumeLabel can throw, for instance when access to the drive is
                        // denied; that drive is then not listed and the message is kept.
                        ListView1.Items.Add(AvailableDrive + new DriveInfo(AvailableDrive).VolumeLabel);
                    }
                    catch (Exception ex)
                    {
                        ErrorList.Add(ex.Message);
                    }
                }
            }

            //check if current user is Admin
            WindowsIdentity identity = WindowsIdentity.GetCurrent();
            WindowsPrincipal principal = new WindowsPrincipal(identity);
            // An administrator gets no Scan As button, and the remaining buttons shift to close
            // the gap.
            if (principal.IsInRole(WindowsBuiltInRole.Administrator))//user is Admin
            {
                ButtonScanAs.Visible = false;
                // With the designer positions, Scan moves from x 215 to 310 and Close from 437 to
                // 417.
                buttonScan.Location = new System.Drawing.Point(buttonScan.Location.X + 95, buttonScan.Location.Y);
                buttonClose.Location = new System.Drawing.Point(buttonClose.Location.X - 20, buttonClose.Location.Y);

                // The file exists when a non-elevated instance saved its checked drives before
                // relaunching. Those drives are checked again here instead of applying the Smart
                // Scan profile, and each check goes through ListView1_ItemChecked, which selects
                // Custom Scan.
                if (File.Exists(savecheckedfiles))//check if there's a saved checked files
                {
                    foreach (string check in File.ReadAllLines(savecheckedfiles))
                    {
                        for (int lv = 0; lv < ListView1.Items.Count; lv++)
                        {
                            // Matching uses the full item text, drive root plus volume label, so a
                            // drive whose label changed since saving is not rechecked.
                            if (ListView1.Items[lv].Text == check)
                                ListView1.Items[lv].Checked = true;
                        }
                    }
                }
                else
                    ComboBox1.SelectedIndex = 0;
            }
            else//user is not Admin
            {
                // A standard user keeps the Scan As button, marked with the shield.
                AddShieldToScanAsButton(ButtonScanAs);
                // Selecting index 0 fires ComboBox1_SelectedValueChanged, which checks every
                // listed drive.
                ComboBox1.SelectedIndex = 0;
            }
        }
        //-----------------------------------------------------------------
        private void buttonScan_Click(object sender, EventArgs e)
        {
            // Names are lower case so they can be compared with lower-cased process names once the
            // extension is removed.
            ListOfVirusToScanFor = new List<string>(new string[] { "new folder.exe", "newfolder.exe", "srvidd20.exe", "iddono20.exe", "editor.exe","doieuln.dll","svchost .exe",
            "scvshosts.exe","scvhsot.exe","scvvhsot.exe","hinhem.scr","regsvr.exe","blastclnnn.exe","autorun.ini"});

            VbList = new List<string>(new string[] { "*.vbs", "*.vbe" });

            // Disabling the list and the Scan button keeps the Application.DoEvents calls below
            // from letting the user change the drives or start a second scan mid-run; the error
            // button stays hidden until the end.
            ListView1.Enabled = buttonScan.Enabled = buttonView.Visible = false;

            LabelNotification.Text = "Getting processes and check processes.";

            foreach (Process process in Process.GetProcesses())
            {
                // The name is read once and kept; a process that has ended since the list was
                // taken has no name to read and is passed over.
                try { _ = process.ProcessName; }
                catch (InvalidOperationException) { continue; }

                // Process names come without ".exe", so "wscript" matches a running wscript.exe.
                if (process.ProcessName.ToLower() == "wscript")
                    wsRunning = true;

                // The test is case sensitive, so only names beginning with lower-case "tmp" and
                // ending in ".tmp" match. The executable path is collected even though only
                // ORunning is set.
                if (process.ProcessName.StartsWith("tmp") && process.ProcessName.EndsWith(".tmp"))
                {
                    try
                    {
                        // Reading MainModule can throw for processes the current user cannot open;
                        // the process still counts as running.
                        VirusPaths.Add(process.MainModule.FileName);
                    }
                    catch (Exception ex)
                    {
                        ErrorList.Add("Failed to read the path of '" + process.ProcessName + "' because " + ex.Message);
                    }
                    ORunning = true;
                }

                // A process name comes without its ".exe".
                foreach (string file in ListOfVirusToScanFor.ToArray())
                {
                    // For example, "svchost .exe" becomes "svchost ", which is compared with the
                    // lower-cased process name.
                    if (process.ProcessName.ToLower() == Path.GetFileNameWithoutExtension(file))
                        ORunning = true;
                }
            }

            // wsRunning wins when both flags are set, as with In-depth Scan, so the named-process
            // branch below then does not run.
            if (wsRunning)
            {
                // Each wscript process is ended in a retry loop; reTry is set again only after an
                // explorer process has been ended following a failed kill.
                foreach (Process process in Process.GetProcessesByName("wscript"))
                {
                    LabelNotification.Text = "Ending process.";
                    bool reTry = true;
                    while (reTry)
                    {
                        reTry = false;
                        bool logoff = false;
                        try
                        {
                            process.Kill();
                            LabelNotification.Text = "Process was ended successfully";
                        }
                        catch (Exception ex)
                        {
                            ErrorCount++;
                            // On the first kill failure, explorer is ended and the kill is
                            // retried. On the second failure across the whole run, explorer is
                            // restarted, the form closes and the scan stops.
                            if (ErrorCount == 2)
                            {
                                MessageBox.Show(ex.Message + "This application is going to close, and try restarting your computer and run this application again, Sorry");
                                Process.Start("Explorer.exe");
                                Close();
                                return;
                            }
                            logoff = true;
                        }

                        if (logoff)
                        {
                            // Only the first explorer process that can be ended is ended before
                            // retrying; if none can be, reTry stays false and this wscript process
                            // is left running.
                            foreach (Process ps in Process.GetProcessesByName("explorer"))
                            {
                                try
                                {
                                    ps.Kill();
                                }
                                catch(Exception ex)
                                {
                                    ErrorList.Add("Failed to end process '" + ps.ProcessName + "' because " + ex.Message);
                                    continue;
                                }
                                reTry = true;
                                break;
                            }
                        }
                    }
                }

                LabelNotification.Text = "Scanning Drives";

                // Only the top level of the current user's Startup folder is searched, and only
                // for .vbs files.
                foreach (string shortcut in Directory.EnumerateFiles(Environment.GetFolderPath(Environment.SpecialFolder.Startup), "*.vbs"))
                {
                    if (File.Exists(shortcut))
                        VirusPaths.Add(shortcut);
                }

                // Each pattern is searched in the temp folder, the user profile folder and the
                // root of every checked drive, all at top level only.
                foreach (string vbFile in VbList.ToArray())
                {
                    foreach (string tempVb in Directory.EnumerateFiles(Path.GetTempPath(), vbFile))
                    {
                        if (File.Exists(tempVb))
                            VirusPaths.Add(tempVb);
                    }

                    foreach (string profileVb in Directory.EnumerateFiles(Environment.GetEnvironmentVariable("USERPROFILE"), vbFile))
                    {
                        VirusPaths.Add(profileVb);
                    }

                    foreach (ListViewItem item in ListView1.CheckedItems)
                    {
                        // Item text starts with the drive root, so the first three characters
                        // recover it; for example, "E:\MYUSB" gives "E:\".
                        string rootPath = item.Text.Substring(0, 3);
                        // A drive removed after the list was built is skipped rather than failing
                        // the enumeration.
                        if (new DriveInfo(rootPath).IsReady)
                        {
                            foreach (string di in Directory.EnumerateFiles(rootPath, vbFile))
                            {
                                if (File.Exists(di))
                                    VirusPaths.Add(di);
                            }
                        }
                    }
                }
            }
            else if (ORunning)
            {
                LabelNotification.Text = "Please wait...";
                foreach (string process in ListOfVirusToScanFor.ToArray())
                {
                    // Drops the last four characters, so "editor.exe" becomes "editor" and
                    // "doieuln.dll" becomes "doieuln", the form GetProcessesByName expects.
                    string shortP = process.Remove(process.Length - 4, 4);
                    foreach (Process p in Process.GetProcessesByName(shortP))
                    {
                        try
                        {
                            // The executable path is kept before the process is ended so the file
                            // can be deleted in the cleanup phase; a failure to read the path does
                            // not stop the kill attempt below.
                            if (File.Exists(p.MainModule.FileName))
                                VirusPaths.Add(p.MainModule.FileName);
                        }
                        catch (Exception ex)
                        {
                            ErrorList.Add("Failed to read the path of '" + p.ProcessName + "' because " + ex.Message);
                        }

                        try
                        {
                            p.Kill();
                        }
                        catch(Exception ex)
                        {
                            ErrorList.Add("Failed to end process '" + p.ProcessName + "' because " + ex.Message);
                        }
                    }
                }

                // The machine-wide Run key, the Winlogon key and the system folders below are only
                // touched by an administrator; a standard user gets only the current-user steps.
                WindowsIdentity identity = WindowsIdentity.GetCurrent();
                WindowsPrincipal principal = new WindowsPrincipal(identity);
                if (principal.IsInRole(WindowsBuiltInRole.Administrator))//admin
                {
                    // Folders where a file with each listed name is looked for directly, not in
                    // subfolders.
                    var whereToScan = new List<string>(new string[] { Environment.SystemDirectory, Environment.GetEnvironmentVariable("WINDIR"),
                    Environment.GetEnvironmentVariable("APPDATA"), Environment.GetEnvironmentVariable("TEMP"),
                    Environment.GetFolderPath(Environment.SpecialFolder.Startup), Environment.GetEnvironmentVariable("USERPROFILE")});

                    // Opened writable because matching values are deleted from it.
                    var Regedit = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run", true);

                    // Each value name is tested against every list entry. A name containing an
                    // entry is removed only if its data is an existing file, while other names
                    // starting with rundll32.exe or containing ServiceDll are removed whatever
                    // their data. A successful delete breaks out so the removed value is not read
                    // again.
                    foreach (string regname in Regedit.GetValueNames())
                    {
                        foreach (string process in ListOfVirusToScanFor.ToArray())
                        {
                            if (regname.Contains(process))
                            {
                                if (File.Exists(Regedit.GetValue(regname).ToString()))
                                {
                                    VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                    try
                                    {
                                        Regedit.DeleteValue(regname);
                                        break;
                                    }
                                    catch(Exception ex)
                                    {
                                        // The value survives a failed delete, so its data can
                                        // still be read for the message.
                                        ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                    }
                                }
                            }
                            else if (regname.StartsWith("rundll32.exe"))
                            {
                                VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                try
                                {
                                    Regedit.DeleteValue(regname);
                                    break;
                                }
                                catch (Exception ex)
                                {
                                    ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                }
                            }
                            else if (regname.Contains("ServiceDll"))
                            {
                                VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                try
                                {
                                    Regedit.DeleteValue(regname);
                                    break;
                                }
                                catch (Exception ex)
                                {
                                    ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                }
                            }
                        }
                    }
                    Regedit.Close();

                    // CreateSubKey opens the policy key or creates it. Setting DisableTaskMgr,
                    // DisableRegistryTools and NoFolderOptions to 0 lifts those policies for the
                    // current user, and Hidden is written as 1.
                    Regedit = Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\System");
                    Regedit.SetValue("DisableTaskMgr", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("DisableRegistryTools", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("NoFolderOptions", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("Hidden", 1, RegistryValueKind.DWord);
                    Regedit.Close();

                    // The same matching rules as for the machine Run key, applied to the current
                    // user's Run key.
                    Regedit = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run", true);
                    foreach (string regname in Regedit.GetValueNames())
                    {
                        foreach (string process in ListOfVirusToScanFor.ToArray())
                        {
                            if (regname.Contains(process))
                            {
                                if (File.Exists(Regedit.GetValue(regname).ToString()))
                                {
                                    VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                    try
                                    {
                                        Regedit.DeleteValue(regname);
                                        break;
                                    }
                                    catch(Exception ex)
                                    {
                                        ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                    }
                                }
                            }
                            else if (regname.StartsWith("rundll32.exe"))
                            {
                                VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                try
                                {
                                    Regedit.DeleteValue(regname);
                                    break;
                                }
                                catch (Exception ex)
                                {
                                    ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                }
                            }
                            else if (regname.Contains("ServiceDll"))
                            {
                                VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                try
                                {
                                    Regedit.DeleteValue(regname);
                                    break;
                                }
                                catch (Exception ex)
                                {
                                    ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                }
                            }
                        }
                    }
                    Regedit.Close();

                    // Runs netsh through a separate command process without waiting for it,
                    // setting TCP receive window auto-tuning back to normal.
                    Process.Start("cmd.exe", "/c netsh interface tcp set global autotuninglevel=normal");

                    // Writes the same four policy values as the block before the current-user Run
                    // key.
                    Regedit = Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\System");
                    Regedit.SetValue("DisableTaskMgr", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("DisableRegistryTools", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("NoFolderOptions", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("Hidden", 1, RegistryValueKind.DWord);
                    Regedit.Close();

                    // Sets the logon shell to explorer.exe alone, replacing whatever command was
                    // stored there.
                    Regedit = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows NT\\CurrentVersion\\Winlogon", true);
                    Regedit.SetValue("Shell", "explorer.exe");
                    Regedit.Close();

                    LabelNotification.Text = "Accessing Windows Folders";
                    LabelNotification.Text = "Please wait...";

                    // Checks for the exact file name in each folder, for example APPDATA joined
                    // with "regsvr.exe"; files found are deleted in the cleanup phase.
                    foreach (string ScanFrom in whereToScan)
                    {
                        foreach (string ScanFor in ListOfVirusToScanFor.ToArray())
                        {
                            string scan = ScanFrom + @"\" + ScanFor;
                            if (File.Exists(scan))
                                VirusPaths.Add(scan);
                        }
                    }
                }
                else//user not admin
                {
                    // Without admin rights only HKEY_CURRENT_USER is written, with the same policy
                    // values and Run key rules as the admin path.
                    var Regedit = Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\System");
                    Regedit.SetValue("DisableTaskMgr", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("DisableRegistryTools", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("NoFolderOptions", 0, RegistryValueKind.DWord);
                    Regedit.SetValue("Hidden", 1, RegistryValueKind.DWord);
                    Regedit.Close();

                    Regedit = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run", true);
                    foreach (string regname in Regedit.GetValueNames())
                    {
                        foreach (string process in ListOfVirusToScanFor.ToArray())
                        {
                            if (regname.Contains(process))
                            {
                                if (File.Exists(Regedit.GetValue(regname).ToString()))
                                {
                                    VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                    try
                                    {
                                        Regedit.DeleteValue(regname);
                                        break;
                                    }
                                    catch(Exception ex)
                                    {
                                        ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                    }
                                }
                            }
                            else if (regname.StartsWith("rundll32.exe"))
                            {
                                VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                try
                                {
                                    Regedit.DeleteValue(regname);
                                    break;
                                }
                                catch (Exception ex)
                                {
                                    ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                }
                            }
                            else if (regname.Contains("ServiceDll"))
                            {
                                VirusPaths.Add(Regedit.GetValue(regname).ToString());
                                try
                                {
                                    Regedit.DeleteValue(regname);
                                    break;
                                }
                                catch (Exception ex)
                                {
                                    ErrorList.Add("Failed deleting '" + Regedit.GetValue(regname).ToString() + "' because " + ex.Message);
                                }
                            }
                        }
                    }
                    Regedit.Close();
                }
            }

            // When nothing was found, no files, folders or registry values are touched below.
            if (VirusPaths.Count > 0)
            {
                // Iterates a copy of the list. Each path's drive root is cleaned, so a root shared
                // by several found paths is processed once per path.
                foreach (string path in VirusPaths.ToArray())
                {
                    // Lets the form repaint and handle messages during long disk work; the
                    // controls that could start another scan were disabled at the start.
                    Application.DoEvents();
                    string rootPath = Path.GetPathRoot(path);

                    try
                    {
                        // Reading the drive name and label tests access to the root; a failure is
                        // recorded but the root is still processed below.
                        string label = new DriveInfo(rootPath).Name + new DriveInfo(rootPath).VolumeLabel;
                    }
                    catch (Exception ex)
                    {
                        ErrorList.Add("failed to scan '" + rootPath + "' because " + ex.Message);
                    }

                    // Every shortcut in the top level of the root is deleted, whatever it points
                    // to.
                    foreach (string f in Directory.EnumerateFiles(rootPath, "*.lnk", SearchOption.TopDirectoryOnly))
                    {
                        Application.DoEvents();

                        try
                        {
                            LabelNotification.Text = "Deleting Shortcuts in " + rootPath;
                            File.Delete(f);

                        }
                        catch (Exception ex)
                        {
                            ErrorList.Add("Failed Deleting '" + f + "' because " + ex.Message);
                        }
                    }

                    // Search for any folder
                    LabelNotification.Text = "Getting folders in " + rootPath;
                    // Setting Normal clears the hidden, system and read-only attributes on each
                    // top-level folder of the root.
                    foreach (string d in Directory.EnumerateDirectories(rootPath))
                    {
                        Application.DoEvents();
                        DirectoryInfo di = new DirectoryInfo(d);
                        LabelNotification.Text = "Unhidding folder(" + di.Name + ")";
                        try
                        {
                            di.Attributes = FileAttributes.Normal;
                        }
                        catch (Exception ex)
                        {
                            ErrorList.Add("Failed unhidding folder '" + di.Name + "' because " + ex.Message);
                        }
                    }

                    foreach (string file in Directory.EnumerateFiles(rootPath, "*.*", SearchOption.TopDirectoryOnly))
                    {
                        Application.DoEvents();
                        FileInfo fileInfo = new FileInfo(file);

                        // Removes the last four characters, so "E:\report.docx.exe" gives
                        // "E:\report.docx"; when a file of that name exists, the longer-named file
                        // is deleted.
                        string shortFile = file.Remove(file.Length - 4, 4);

                        if (File.Exists(shortFile))
                        {
                            try
                            {
                                File.Delete(file);
                            }
                            catch (Exception ex)
                            {
                                ErrorList.Add("Failed to delete '" + file + "' because " + ex.Message);
                            }
                        }

                        try
                        {
                            LabelNotification.Text = "Unhidding file (" + fileInfo.Name + ")";
                            fileInfo.Attributes = FileAttributes.Normal;
                        }
                        catch (Exception ex)
                        {
                            ErrorList.Add("Failed unhidding file '" + fileInfo.Name + "' because " + ex.Message);
                        }
                    }

                    // The found file itself is deleted last, after its root has been cleaned; a
                    // path already deleted in the root pass is skipped by this check.
                    if (File.Exists(path))
                    {
                        try
                        {
                            File.Delete(path);
                        }
                        catch (Exception ex)
                        {
                            ErrorList.Add("Failed deleting '" + path + "' because " + ex.Message);
                        }
                        
                    }
                }

                // A second pass over the Run keys removes entries whose data contains the extension
                // of any VbList entry.
                LabelNotification.Text = "Checking Registries.";

                // Value data containing ".vbs" or ".vbe" (each pattern with its '*' trimmed) marks
                // that value for deletion.
                var reg = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run", true);
                foreach (string regname in reg.GetValueNames())
                {
                    string value = reg.GetValue(regname).ToString();
                    foreach (string temp in VbList.ToArray())
                    {
                        if (value.Contains(temp.TrimStart('*')))
                        {
                            try
                            {
                                reg.DeleteValue(regname);
                            }
                            catch (Exception ex)
                            {
                                ErrorList.Add("Failed accessing Registry because " + ex.Message);
                            }
                        }
                    }
                }
                reg.Close();

                // The machine-wide Run key can only be opened for writing with admin rights, so
                // this pass is limited to administrators.
                WindowsIdentity identity = WindowsIdentity.GetCurrent();
                WindowsPrincipal principal = new WindowsPrincipal(identity);
                if (principal.IsInRole(WindowsBuiltInRole.Administrator))
                {
                    var machine = Registry.LocalMachine.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run", true);
                    foreach (string machineRegname in machine.GetValueNames())
                    {
                        string value = machine.GetValue(machineRegname).ToString();
                        foreach (string temp in VbList.ToArray())
                        {
                            if (value.Contains(temp.TrimStart('*')))
                            {
                                try
                                {
                                    machine.DeleteValue(machineRegname);
                                }
                                catch (Exception ex)
                                {
                                    ErrorList.Add("Failed accessing Registry because " + ex.Message);
                                }
                            }
                        }
                    }
                    machine.Close();
                }
            }

            // A nonzero ErrorCount means explorer may have been ended during the wscript step, so
            // it is started again.
            if (ErrorCount > 0)
                Process.Start("Explorer.exe");//restart

            // The button appears whenever anything has been recorded, including errors from
            // earlier scans or drive reloads.
            if (ErrorList.Count > 0)
                buttonView.Visible = true;

            // The count includes any repeated paths.
            LabelNotification.Text = "Done Scanning there were " + VirusPaths.Count + " files found.";
            MessageBox.Show(LabelNotification.Text);

            // Found paths, both scan flags and ErrorCount are cleared so the next scan starts
            // fresh. A forced scan therefore needs the In-depth checkbox toggled again. ErrorList
            // is kept.
            VirusPaths = new List<string>();
            wsRunning = ORunning = false;
            ErrorCount = 0;
            ListView1.Enabled = buttonScan.Enabled = true;
            buttonScan.Focus();
        }

        private void buttonView_Click(object sender, EventArgs e)
        {
            NoOfClick++;
            if (NoOfClick == 1)
            {
                // The error list occupies the same spot as the drive list, so the drive list,
                // profile box, reload link and scan buttons are hidden or disabled while errors
                // are shown.
                ListView1.Visible = buttonScan.Enabled = ButtonScanAs.Enabled = ComboBox1.Visible = LinkLabel1.Enabled = false;
                ButtonSave.Visible = ListBox1.Visible = true;
                buttonView.Text = "&Done";
                // ListBox1 is filled from ErrorList on each view and cleared on Done, so it always
                // shows every error gathered since the program started.
                foreach (var ErLi in ErrorList)
                    ListBox1.Items.Add(ErLi);
            }
            else if (NoOfClick == 2)
            {
                ListBox1.Items.Clear();
                ListView1.Visible = buttonScan.Enabled = ButtonScanAs.Enabled = ComboBox1.Visible = LinkLabel1.Enabled = true;
                ButtonSave.Visible = ListBox1.Visible = false;
                buttonView.Text = "Vie&w Errors";
                NoOfClick = 0;
            }
        }

        private void ListView1_ItemChecked(object sender, ItemCheckedEventArgs e)
        {
            // With no drive checked, the profile shows No Selection and both scan buttons are
            // disabled; any checked drive selects Custom Scan and enables them.
            if (ListView1.CheckedItems.Count < 1)
            {
                ComboBox1.SelectedIndex = 2;
                buttonScan.Enabled = ButtonScanAs.Enabled = false;
            }
            else
            {
                ComboBox1.SelectedIndex = 1;
                buttonScan.Enabled = ButtonScanAs.Enabled = true;
            }
        }

        private void ComboBox1_SelectedValueChanged(object sender, EventArgs e)
        {
            if (ComboBox1.SelectedIndex == 0)
            {
                foreach (ListViewItem item in ListView1.Items)
                {
                    item.Checked = true;
                }
                // Checking each item fires ListView1_ItemChecked, which switches the selection to
                // 1, so index 0 is selected again once all items are checked.
                ComboBox1.SelectedIndex = 0;
            }
            else if (ComboBox1.SelectedIndex == 2)
            {
                foreach (ListViewItem item in ListView1.Items)
                {
                    item.Checked = false;
                }
                // Unchecking item by item also passes through ListView1_ItemChecked, which ends on
                // 2 when the last item is cleared; the selection is set to 2 here as well.
                ComboBox1.SelectedIndex = 2;
            }
        }

        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            // Rebuilds the drive list the same way as Form1_Load, recording label read failures in
            // ErrorList.
            ListView1.Items.Clear();
            foreach (string AvailableDrive in Environment.GetLogicalDrives())//add all our USB
            {
                if (new DriveInfo(AvailableDrive).IsReady && new DriveInfo(AvailableDrive).DriveType != DriveType.CDRom)
                {
                    try
                    {
                        ListView1.Items.Add(AvailableDrive + new DriveInfo(AvailableDrive).VolumeLabel);
                    }
                    catch (Exception ex)
                    {
                        ErrorList.Add(ex.Message);
                    }
                }
            }
            ComboBox1.SelectedIndex = -1; // so that 0 is a change even when Smart Scan was already selected
            ComboBox1.SelectedIndex = 0;
        }

        private void ButtonSave_Click(object sender, EventArgs e)
        {
            SaveFileDialog savefile = new SaveFileDialog();
            savefile.Filter = "Text Files|*.txt";
            if (savefile.ShowDialog() == DialogResult.OK)
            {
                Application.DoEvents();
                LabelNotification.Text = "Please wait: Saving";
                // AppendAllText adds to an existing file rather than replacing it, writing one
                // error per line.
                foreach (string er in ListBox1.Items)
                    File.AppendAllText(savefile.FileName, er + Environment.NewLine);

                LabelNotification.Text = "Done Saving";
            }
        }

        private void ButtonScanAs_Click(object sender, EventArgs e)
        {
            // Restart program and run as admin
            var exeName = Application.ExecutablePath;
            // The "runas" verb with UseShellExecute asks Windows for elevation through the UAC
            // prompt; a refused prompt throws Win32Exception and this instance keeps running.
            ProcessStartInfo startInfo = new ProcessStartInfo(exeName);
            startInfo.Verb = "runas";
            startInfo.UseShellExecute = true;
            startInfo.WorkingDirectory = Environment.CurrentDirectory;
            try
            {
                Process.Start(startInfo);
            }
            catch(Win32Exception)
            { return; }
            // Application.Exit raises FormClosing, where isElevated causes the checked drives to
            // be saved for the new instance.
            isElevated = true;
            Application.Exit();
        }

        private void buttonClose_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void ButtonAbout_Click(object sender, EventArgs e)
        {
            MessageBox.Show("Secure USB finds and deletes a virus that creates annoying shortcuts on your USB and PC." + Environment.NewLine + "For Support please use our forums!");
        }

        private void CheckBoxForceScan_CheckedChanged(object sender, EventArgs e)
        {
            if (CheckBoxForceScan.Checked == true)
            {
                // With both flags set, the next scan takes the wscript branch even if no matching
                // process is running; the flags are cleared again after that scan.
                wsRunning = ORunning = true;
                MessageBox.Show("Force Scan activated.");
                buttonScan.Focus();
            }
            else
            {
                wsRunning = ORunning = false;
                MessageBox.Show("Force Scan is not activated.");
            }
        }

        private void Form1_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Only a hand-off to an elevated instance saves the checked drives; a normal close
            // saves nothing.
            if (isElevated)
            {
                foreach (ListViewItem item in ListView1.CheckedItems)
                {
                    try
                    {
                        // Drives are appended one per line, matching how Form1_Load reads the file
                        // back; a failed write skips that drive.
                        File.AppendAllText(savecheckedfiles, item.Text + Environment.NewLine);
                    }
                    catch (Exception)
                    {
                        continue;
                    }
                }
            }
        }
    }
}
