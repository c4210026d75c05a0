/*
 * Tests FormSync from outside: its private controls are read through reflection and its buttons
 * are clicked as a user would. A modal box blocks the click or constructor that opens it, so a
 * Windows Forms timer is armed first; its ticks run in the modal message loop and answer the box.
 * Each subtitle file sits in a fresh temporary folder. Tests that need other settings replace the
 * settings file and restore the shipped text afterwards.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Subtitle.Sync;
using Xunit;

// Drives FormSync through its own buttons, as a user does; the modal boxes are answered from a timer.
public class FormSyncTests
{
    /// <summary>
    /// Splits into seven lines, two of them timings; the open and sync tests count on 7.
    /// </summary>
    const string Subtitle = "1\n00:01:02,500 --> 00:01:05,250\nHello\n\n2\n00:02:00,000 --> 00:02:03,100\nWorld\n";
    static readonly string ConfigFile = Path.Combine(Application.StartupPath, "Subtitle.Sync.Config.XML");

    /// <summary>
    /// Reads a private instance field by name; a wrong name makes GetField return null and the test
    /// fail.
    /// </summary>
    static T Get<T>(object form, string name)
    {
        return (T)form.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
    }

    /// <summary>
    /// PerformClick runs the handler before returning, so a box it opens must already have a
    /// WhenShown answer armed.
    /// </summary>
    static void Click(object form, string button)
    {
        Get<ToolStripItem>(form, button).PerformClick();
    }

    // Hands the first modal box other than FormSync to answer, once it shows.
    static void WhenShown(Action<Form> answer)
    {
        // Polls every 100 ms and stops at the first box found, so each call answers one box.
        Timer timer = new Timer { Interval = 100 };
        timer.Tick += (s, e) =>
        {
            // Skips FormSync so a main form already shown is never taken for the box.
            Form box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => !(f is FormSync));
            if (box != null) { timer.Stop(); answer(box); }
        };
        timer.Start();
    }

    static string MessageOf(Form box)
    {
        return (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
    }

    static string NewSubtitleFile()
    {
        // A fresh folder per file keeps it alone with its backup, as the Single lookup in the sync
        // test needs.
        string folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Directory.CreateDirectory(folder);
        string file = Path.Combine(folder, "movie.srt");
        File.WriteAllText(file, Subtitle);
        return file;
    }

    static void OpenFile(FormSync form, string file)
    {
        // Armed first, because the click returns only after the dialog closes.
        WhenShown(dialog =>
        {
            // The editable file-name box: exact type ComboBox with DropDown style.
            dialog.Controls.OfType<ComboBox>().First(c => c.GetType() == typeof(ComboBox) && c.DropDownStyle == ComboBoxStyle.DropDown).Text = file;
            dialog.Controls.OfType<Button>().First(b => b.Text == "Open").PerformClick();
        });
        Click(form, "btn_open_file");
    }

    static void WithConfig(string settings, Action run)
    {
        // Read first so the finally block can restore it for later tests.
        string shipped = File.ReadAllText(ConfigFile);
        try
        {
            if (settings == null) { File.Delete(ConfigFile); }
            else { File.WriteAllText(ConfigFile, "<configuration><appSettings>" + settings + "</appSettings></configuration>"); }
            run();
        }
        finally { File.WriteAllText(ConfigFile, shipped); }
    }

    static string[] ListTexts(FormSync form)
    {
        // Column 1 holds one file line's text, column 0 its one-based number.
        return Get<ListView>(form, "listView1").Items.Cast<ListViewItem>().Select(i => i.SubItems[1].Text).ToArray();
    }

    [Fact]
    public void StartShowsTheShippedSettings()
    {
        using (FormSync form = new FormSync())
        {
            // Shipped settings: increase on, backup on, sync value 5.
            Assert.True(Get<CheckBox>(form, "chk_increase").Checked);
            Assert.True(Get<CheckBox>(form, "chk_backup_file").Checked);
            Assert.Equal(5, Get<NumericUpDown>(form, "num_sync_value").Value);
            Assert.Equal(DateTime.Now.ToLongDateString(), Get<ToolStripStatusLabel>(form, "tool_date").Text);
            Assert.Equal("", Get<TextBox>(form, "txt_log").Text);
        }
    }

    [Fact]
    public void MissingSettingsFileOrFolderGivesItsMessage()
    {
        // The box opens inside the constructor, so its answer is armed before new FormSync.
        WithConfig(null, () =>
        {
            string message = null;
            WhenShown(box => { message = MessageOf(box); box.Close(); });
            using (FormSync form = new FormSync())
            {
                Assert.Equal("File Subtitle.Sync.Config.XML not Exist!!!", message);
                Assert.False(Get<CheckBox>(form, "chk_increase").Checked);
                Assert.False(Get<CheckBox>(form, "chk_backup_file").Checked);
                Assert.Equal(0, Get<NumericUpDown>(form, "num_sync_value").Value);
            }
        });
        // A folder that does not exist gives its own message.
        WithConfig("<add key=\"DEFAULT_FOLDER\" value=\"/no/such/folder\"/>", () =>
        {
            string message = null;
            WhenShown(box => { message = MessageOf(box); box.Close(); });
            using (FormSync form = new FormSync())
            {
                Assert.Equal("Folder->/no/such/folder Not Exist...", message);
            }
        });
    }

    [Fact]
    public void ReloadRereadsTheSettingsAndEmptiesTheList()
    {
        WithConfig("<add key=\"INCREASE\" value=\"false\"/><add key=\"BACKUP_FILE_BEFORE_SYNC\" value=\"false\"/>"
                   + "<add key=\"SYNC_VALUE\" value=\"15\"/><add key=\"DEFAULT_FOLDER\" value=\".\"/>", () =>
        {
            using (FormSync form = new FormSync())
            {
                // Moved off the file's values so Reload is seen restoring false, false and 15.
                Get<CheckBox>(form, "chk_increase").Checked = true;
                Get<CheckBox>(form, "chk_backup_file").Checked = true;
                Get<NumericUpDown>(form, "num_sync_value").Value = 30;
                OpenFile(form, NewSubtitleFile());
                Assert.NotEmpty(ListTexts(form));

                Click(form, "btn_reload");

                Assert.False(Get<CheckBox>(form, "chk_increase").Checked);
                Assert.False(Get<CheckBox>(form, "chk_backup_file").Checked);
                Assert.Equal(15, Get<NumericUpDown>(form, "num_sync_value").Value);
                Assert.Equal("", Get<ToolStripLabel>(form, "lbl_file").Text);
                Assert.Empty(ListTexts(form));
            }
        });
    }

    [Fact]
    public void OpenFileFillsTheListAndTheLineRange()
    {
        using (FormSync form = new FormSync())
        {
            string file = NewSubtitleFile();
            // Opening this two-line file first makes the second open raise num_line_end's Maximum
            // and Value to 7 and replace the list.
            string shorter = Path.Combine(Path.GetDirectoryName(file), "short.srt");
            File.WriteAllText(shorter, "1\n00:00:01,000 --> 00:00:02,000\n");
            OpenFile(form, shorter);
            OpenFile(form, file);

            Assert.Equal(file, Get<ToolStripLabel>(form, "lbl_file").Text);
            ListViewItem second = Get<ListView>(form, "listView1").Items[1];
            Assert.Equal("2", second.Text);
            Assert.Equal("00:01:02,500 --> 00:01:05,250", second.SubItems[1].Text);
            Assert.Equal(7, Get<NumericUpDown>(form, "num_line_end").Maximum);
            Assert.Equal(7, Get<NumericUpDown>(form, "num_line_end").Value);
            Assert.Contains("] 7 Lines readed", Get<TextBox>(form, "txt_log").Text);
        }
    }

    [Fact]
    public void SyncNowShiftsTheTimingLinesInRangeAndKeepsABackup()
    {
        using (FormSync form = new FormSync())
        {
            string file = NewSubtitleFile();
            OpenFile(form, file);
            // Range 1 to 3 reaches the timing line at index 1, not the one at index 5, hence 1
            // change of 7 lines.
            Get<NumericUpDown>(form, "num_line_start").Value = 1;
            Get<NumericUpDown>(form, "num_line_end").Value = 3;

            Click(form, "btn_sync_now");

            string[] shifted = File.ReadAllLines(file);
            // Increasing by the shipped 5 seconds: 00:01:02,500 becomes 00:01:07,500.
            Assert.Equal("00:01:07,500 --> 00:01:10,250", shifted[1]);
            Assert.Equal("00:02:00,000 --> 00:02:03,100", shifted[5]);
            Assert.Equal(shifted, ListTexts(form));
            Assert.Contains("Changes Count: 1/7", Get<TextBox>(form, "txt_log").Text);
            // Only the file and its backup are in the folder; the backup adds a date-time stamp to
            // the name and keeps the unshifted text.
            string backup = Directory.GetFiles(Path.GetDirectoryName(file)).Single(f => f != file);
            Assert.Matches(@"movie\d{4}-\d\d-\d\d_\d\d_\d\d_\d\d\.srt$", backup);
            Assert.Equal(Subtitle, File.ReadAllText(backup));
        }
        using (FormSync form = new FormSync())
        {
            string file = NewSubtitleFile();
            OpenFile(form, file);
            // Decreasing by 63 over the full range after opening shifts both timings: 00:02:00,000
            // becomes 00:00:57,000.
            Get<CheckBox>(form, "chk_increase").Checked = false;
            Get<NumericUpDown>(form, "num_sync_value").Value = 63;

            Click(form, "btn_sync_now");

            string[] shifted = File.ReadAllLines(file);
            Assert.Equal("00:00:00,500 --> 00:00:02,250", shifted[1]);
            Assert.Equal("00:00:57,000 --> 00:01:00,100", shifted[5]);
        }
    }

    [Fact]
    public void SyncNowNeedsAFileAndAValue()
    {
        using (FormSync form = new FormSync())
        {
            Click(form, "btn_sync_now");
            Assert.Contains("Please choose file to be Syncronize...", Get<TextBox>(form, "txt_log").Text);

            string file = NewSubtitleFile();
            OpenFile(form, file);
            Get<NumericUpDown>(form, "num_sync_value").Value = 0;
            Click(form, "btn_sync_now");
            Assert.Contains("Sync Value can't be 0", Get<TextBox>(form, "txt_log").Text);

            Get<NumericUpDown>(form, "num_sync_value").Value = 5;
            // The form still holds the path, but the file is gone.
            File.Delete(file);
            Click(form, "btn_sync_now");
            Assert.Contains("File : " + file + " Not exist...", Get<TextBox>(form, "txt_log").Text);
        }
    }

    [Fact]
    public void ClearLogEmptiesTheLog()
    {
        using (FormSync form = new FormSync())
        {
            // Button.PerformClick does nothing unless the button can be selected, which needs the
            // form shown.
            form.Show();
            Click(form, "btn_sync_now");
            Assert.NotEqual("", Get<TextBox>(form, "txt_log").Text);

            Get<Button>(form, "btn_clear_log").PerformClick();

            Assert.Equal("", Get<TextBox>(form, "txt_log").Text);
        }
    }

    [Fact]
    public void AboutOpensTheAboutBox()
    {
        using (FormSync form = new FormSync())
        {
            Form shown = null;
            // AcceptButton is OK, whose DialogResult closes the dialog, so Click returns and the
            // box is hidden.
            WhenShown(box => { shown = box; box.AcceptButton.PerformClick(); });

            Click(form, "btn_about");

            Assert.IsType<AboutBox1>(shown);
            Assert.False(shown.Visible);
        }
    }
}
