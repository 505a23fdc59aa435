/*
 * Drives the Secure USB form through its private fields and handlers: Start shows a form and pumps
 * its messages, Get reads a field found up the type chain, Call invokes a named handler, and
 * Answering closes the dialogs that an action opens. The tests cover the drive list and its
 * selection combo, the scan with its process and registry clean-up, the force-scan flags, viewing
 * and saving errors, the about box and closing. Several tests change PATH, registry keys or files
 * next to the executable and in the temp folder, and delete the files and keys they create in
 * finally blocks. The /bin/sleep copy, chmod and the colon in PATH make the tests depend on a
 * Unix-like system.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Win32;
using WindowsFormsApplication1;
using Xunit;

public class Form1Tests
{
    /// <summary>
    /// Covers private and public instance members, so designer fields and handlers of Form1 can be
    /// reached.
    /// </summary>
    const BindingFlags Any = BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Instance;

    /// <summary>
    /// Starts at the runtime type and steps to base types until one declares the field, since
    /// GetField with these flags does not find private fields declared in a base class.
    /// </summary>
    static T Get<T>(object o, string name)
    {
        var t = o.GetType();
        while (t.GetField(name, Any) == null) t = t.BaseType;
        return (T)t.GetField(name, Any).GetValue(o);
    }

    /// <summary>
    /// Calls the handler with the form as sender and EventArgs.Empty when no arguments are given.
    /// </summary>
    static void Call(Form1 f, string handler, EventArgs e = null) =>
        typeof(Form1).GetMethod(handler, Any).Invoke(f, new object[] { f, e ?? EventArgs.Empty });

    /// <summary>
    /// Show runs the form's load handling, and DoEvents processes the queued messages before the
    /// test reads any control.
    /// </summary>
    static Form1 Start()
    {
        var f = new Form1();
        f.Show();
        Application.DoEvents();
        return f;
    }

    // Runs act while a UI-thread timer answers every dialog that opens: a MessageBox is answered
    // OK (or Yes) and its text recorded; any other dialog goes to other.
    static List<string> Answering(Action act, Action<Form> other = null)
    {
        var seen = new List<string>();
        var done = new HashSet<Form>();
        // A Windows Forms timer ticks on the UI thread, and a modal dialog keeps pumping messages,
        // so the ticks go on while act is blocked inside ShowDialog.
        var t = new Timer { Interval = 100 };
        t.Tick += (s, e) =>
        {
            foreach (var d in Application.OpenForms.Cast<Form>().ToArray())
            {
                // Skips the main form, hidden forms and forms already handled; done.Add returns
                // false for a form seen before.
                if (d is Form1 || !d.Visible || !done.Add(d)) continue;
                var text = d.GetType().GetField("msgbox_text", Any);
                // A form without a msgbox_text field is not treated as a message box.
                if (text == null) { other?.Invoke(d); continue; }
                seen.Add((string)text.GetValue(d));
                // Buttons named from OK, such as OK or OKCancel, are answered OK and any other
                // set, such as YesNo, Yes; setting DialogResult closes the modal dialog.
                bool ok = Get<MessageBoxButtons>(d, "msgbox_buttons").ToString().StartsWith("OK");
                d.DialogResult = ok ? DialogResult.OK : DialogResult.Yes;
            }
        };
        t.Start();
        // Dispose stops the timer even when act throws.
        try { act(); } finally { t.Dispose(); }
        return seen;
    }

    // A fresh folder, first on PATH, holding an empty shell script named as the Windows program
    // that a scan starts.
    static string Bin(string program)
    {
        string bin = Path.Combine(Path.GetTempPath(), "susb-bin-" + Guid.NewGuid().ToString("N"));
        Directory.CreateDirectory(bin);
        // Colon-separated, the Unix format; putting the folder first makes its script win over any
        // other program with the same name.
        Environment.SetEnvironmentVariable("PATH", bin + ":" + Environment.GetEnvironmentVariable("PATH"));
        File.WriteAllText(Path.Combine(bin, program), "#!/bin/sh\n");
        // The script has to be executable to be started.
        Process.Start("chmod", "+x \"" + Path.Combine(bin, program) + "\"").WaitForExit();
        return bin;
    }

    static ListView Drives(Form1 f) => Get<ListView>(f, "ListView1");
    static Button Btn(Form1 f, string name) => Get<Button>(f, name);
    static bool AllChecked(Form1 f) => Drives(f).Items.Cast<ListViewItem>().All(i => i.Checked);

    [Fact]
    public void Start_ListsReadyDrives_AndSmartScanChecksThemAll()
    {
        using (var f = Start())
        {
            // Index 0 of the combo checks every listed drive and enables scanning.
            Assert.NotEmpty(Drives(f).Items);
            Assert.True(AllChecked(f));
            Assert.Equal(0, Get<ComboBox>(f, "ComboBox1").SelectedIndex);
            Assert.True(Btn(f, "buttonScan").Enabled);
        }
    }

    [Fact]
    public void Scan_WithNothingRunning_ReportsNoFilesAndReenables()
    {
        using (var f = Start())
        {
            // With no listed process running, the final report is the only dialog.
            var shown = Answering(() => Btn(f, "buttonScan").PerformClick());
            Assert.Equal(new[] { "Done Scanning there were 0 files found." }, shown);
            Assert.True(Drives(f).Enabled && Btn(f, "buttonScan").Enabled);
            // No errors were collected, so the button that shows them stays hidden.
            Assert.False(Btn(f, "buttonView").Visible);
        }
    }

    [Fact]
    public void Scan_WithCollectedErrors_OffersViewErrors()
    {
        using (var f = Start())
        {
            // An error added before the scan is enough for the View Errors button to show after
            // it.
            Get<List<string>>(f, "ErrorList").Add("failed to scan 'E:\\'");
            Answering(() => Btn(f, "buttonScan").PerformClick());
            Assert.True(Btn(f, "buttonView").Visible);
        }
    }

    [Fact]
    public void Scan_WithAListedProcessRunning_EndsIt_DeletesItsFile_AndRemovesItsRunEntries()
    {
        // The Windows keys that the clean-up opens; the Policies\System key is absent, as usual.
        const string Win = @"Software\Microsoft\Windows\CurrentVersion\";
        var run = Registry.CurrentUser.CreateSubKey(Win + "Run");
        Registry.LocalMachine.CreateSubKey(Win + "Run").Close();
        Registry.LocalMachine.CreateSubKey(@"Software\Microsoft\Windows NT\CurrentVersion\Winlogon").Close();
        // An empty cmd.exe script on PATH lets any start of that program succeed without doing
        // anything.
        string bin = Bin("cmd.exe"), editor = Path.Combine(bin, "editor.exe");
        // A copy of sleep named editor.exe gives a running process with a file that the scan can
        // end and delete.
        File.Copy("/bin/sleep", editor);
        // Sleeps 60 seconds, long enough to outlast the scan.
        var p = Process.Start(new ProcessStartInfo(editor, "60") { UseShellExecute = false });
        run.SetValue("editor.exe", editor);
        // A second Run value that names another program; the test expects it to be removed as
        // well.
        run.SetValue("Updater", "wscript.exe \"C:\\Users\\u\\update.vbs\"");
        try
        {
            using (var f = Start())
                Answering(() => Btn(f, "buttonScan").PerformClick());
            // The scan must end the process, so it exits long before its 60 seconds.
            Assert.True(p.WaitForExit(5000));
            Assert.False(File.Exists(editor));
            Assert.Empty(Registry.CurrentUser.OpenSubKey(Win + "Run").GetValueNames());
        }
        finally
        {
            // Kills the process only when the scan left it running, so a failed assertion leaves
            // nothing behind.
            if (!p.HasExited) p.Kill();
            Registry.CurrentUser.DeleteSubKeyTree(@"Software\Microsoft");
            Registry.LocalMachine.DeleteSubKeyTree(@"Software\Microsoft");
            Directory.Delete(bin, true);
        }
    }

    [Fact]
    public void ForceScan_OnAndOff_SetsAndClearsBothScanFlags()
    {
        using (var f = Start())
        {
            // Checking the box opens one message box and sets both flags; unchecking opens another
            // and clears them.
            var shown = Answering(() => Get<CheckBox>(f, "CheckBoxForceScan").Checked = true);
            Assert.True(Get<bool>(f, "wsRunning") && Get<bool>(f, "ORunning"));
            shown.AddRange(Answering(() => Get<CheckBox>(f, "CheckBoxForceScan").Checked = false));
            Assert.False(Get<bool>(f, "wsRunning") || Get<bool>(f, "ORunning"));
            // The texts from both calls, in the order they appeared.
            Assert.Equal(new[] { "Force Scan activated.", "Force Scan is not activated." }, shown);
        }
    }

    [Fact]
    public void ViewErrors_ThenDone_SwapsViews_AndReopeningDoesNotDoubleEntries()
    {
        using (var f = Start())
        {
            // The errors go straight into the private list, and the view button is made visible by
            // hand because no scan ran.
            Get<List<string>>(f, "ErrorList").AddRange(new[] { "a", "b" });
            var view = Btn(f, "buttonView");
            view.Visible = true;
            // The first click fills the list box from ErrorList, hides the drive view and renames
            // the button Done.
            view.PerformClick();
            Assert.Equal(new object[] { "a", "b" }, Get<ListBox>(f, "ListBox1").Items.Cast<object>());
            Assert.False(Drives(f).Visible || Btn(f, "buttonScan").Enabled || Get<ComboBox>(f, "ComboBox1").Visible);
            Assert.True(Btn(f, "ButtonSave").Visible);
            Assert.Equal("&Done", view.Text);

            // Done empties the list box and brings the drive view back.
            view.PerformClick();
            Assert.Empty(Get<ListBox>(f, "ListBox1").Items);
            Assert.True(Drives(f).Visible && Btn(f, "buttonScan").Enabled && Get<ComboBox>(f, "ComboBox1").Visible);
            Assert.Equal("Vie&w Errors", view.Text);

            view.PerformClick();
            // Reopening lists the two errors again, not four.
            Assert.Equal(2, Get<ListBox>(f, "ListBox1").Items.Count);
        }
    }

    [Fact]
    public void SaveErrors_AppendsTheListToTheChosenFile()
    {
        string file = Path.Combine(Path.GetTempPath(), "susb-errors-" + Guid.NewGuid().ToString("N") + ".txt");
        // The existing line must survive, since the save appends.
        File.WriteAllText(file, "old" + Environment.NewLine);
        try
        {
            using (var f = Start())
            {
                Get<List<string>>(f, "ErrorList").AddRange(new[] { "e1", "e2" });
                Btn(f, "buttonView").Visible = true;
                Btn(f, "buttonView").PerformClick();
                // Mono's file dialog: type the name and press Save; its overwrite question is
                // answered Yes by Answering.
                Answering(() => Btn(f, "ButtonSave").PerformClick(), d =>
                {
                    // The dialog form's owner field holds the file dialog whose controls the test
                    // works.
                    var dialog = Get<object>(d, "owner");
                    // In the file's own folder: Mono opens the folder it last used, if that still exists.
                    var view = Get<object>(dialog, "mwfFileView");
                    // Invoked with a null sender and the file's folder.
                    view.GetType().GetMethod("ChangeDirectory", new[] { typeof(object), typeof(string) }).Invoke(view, new object[] { null, Path.GetDirectoryName(file) });
                    Get<ComboBox>(dialog, "fileNameComboBox").Text = file;
                    // Clicked after this tick returns: the overwrite question opens from the click.
                    d.BeginInvoke(new Action(Get<Button>(dialog, "openSaveButton").PerformClick));
                });
                Assert.Equal("Done Saving", Get<Label>(f, "LabelNotification").Text);
            }
            // The old line comes first, then the errors in list order.
            Assert.Equal(new[] { "old", "e1", "e2" }, File.ReadAllLines(file));
        }
        finally { File.Delete(file); }
    }

    [Fact]
    public void RefreshDrives_RebuildsTheListAndSmartScanChecksIt()
    {
        using (var f = Start())
        {
            int count = Drives(f).Items.Count;
            // The link handler gets arguments built on the label's first link.
            Call(f, "LinkLabel1_LinkClicked", new LinkLabelLinkClickedEventArgs(Get<LinkLabel>(f, "LinkLabel1").Links[0]));
            // The rebuilt list holds as many drives as before, not the old ones plus new ones.
            Assert.Equal(count, Drives(f).Items.Count);
            Assert.Equal(0, Get<ComboBox>(f, "ComboBox1").SelectedIndex);
            Assert.True(AllChecked(f));
        }
    }

    [Fact]
    public void SelectionCombo_NoSelectionCustomAndSmart()
    {
        using (var f = Start())
        {
            // Index 2 clears every check and disables scanning, index 1 leaves the drives
            // unchecked, and index 0 checks them all again.
            Get<ComboBox>(f, "ComboBox1").SelectedIndex = 2;
            Assert.True(Drives(f).Items.Cast<ListViewItem>().All(i => !i.Checked));
            Assert.False(Btn(f, "buttonScan").Enabled);

            Get<ComboBox>(f, "ComboBox1").SelectedIndex = 1;
            Assert.True(Drives(f).Items.Cast<ListViewItem>().All(i => !i.Checked));

            Get<ComboBox>(f, "ComboBox1").SelectedIndex = 0;
            Assert.True(AllChecked(f));
            Assert.Equal(0, Get<ComboBox>(f, "ComboBox1").SelectedIndex);
            Assert.True(Btn(f, "buttonScan").Enabled);
        }
    }

    [Fact]
    public void CheckingDrivesByHand_MovesTheComboAndTheScanButton()
    {
        using (var f = Start())
        {
            var item = Drives(f).Items[0];
            foreach (ListViewItem i in Drives(f).Items) i.Checked = false;
            // Unchecking every drive by hand moves the combo to index 2 and disables scanning.
            Assert.Equal(2, Get<ComboBox>(f, "ComboBox1").SelectedIndex);
            Assert.False(Btn(f, "buttonScan").Enabled);

            item.Checked = true;
            // Checking one drive moves the combo to index 1 and enables scanning again.
            Assert.Equal(1, Get<ComboBox>(f, "ComboBox1").SelectedIndex);
            Assert.True(Btn(f, "buttonScan").Enabled);
        }
    }

    [Fact]
    public void AdminStart_RestoresTheDrivesSavedForTheElevatedCopy()
    {
        // chki.txt next to the executable holds one drive name per line and is read when the form
        // starts.
        string saved = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "chki.txt");
        string first;
        using (var f = Start()) first = Drives(f).Items[0].Text;
        File.WriteAllText(saved, first + Environment.NewLine);
        try
        {
            using (var f = Start())
            {
                // Only the saved drive is checked, and the combo shows index 1, not 0.
                Assert.Equal(new[] { first }, Drives(f).CheckedItems.Cast<ListViewItem>().Select(i => i.Text));
                Assert.Equal(1, Get<ComboBox>(f, "ComboBox1").SelectedIndex);
            }
        }
        finally { File.Delete(saved); }
    }

    [Fact]
    public void About_ShowsTheProgramInfo()
    {
        using (var f = Start())
        {
            var shown = Answering(() => Call(f, "ButtonAbout_Click"));
            // Exactly one message box opens, and its text starts with the program's description.
            Assert.StartsWith("Secure USB finds and deletes a virus", Assert.Single(shown));
        }
    }

    [Fact]
    public void Close_ClosesTheFormWithoutSavingDrives()
    {
        string saved = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "chki.txt");
        // No using block, so the test can check that the close button disposes the form.
        var f = Start();
        Btn(f, "buttonClose").PerformClick();
        Application.DoEvents();
        Assert.True(f.IsDisposed);
        // Closing through the button writes no chki.txt.
        Assert.False(File.Exists(saved));
    }
}
