/*
 * Shifts subtitle timings. The form loads saved settings through xmlHelper and lists the chosen
 * file line by line in listView1. On Sync Now it rewrites each "-->" timing line inside a chosen
 * line range, moving both timestamps by a whole number of seconds. Every button handler funnels
 * into button_click, which picks its branch by the caption string passed in. lbl_file.Text holds
 * the open file's path and is the state shared by fillListView and the sync step. Helpers throw
 * wrapped exceptions, which callers turn into log lines through WriteLog.
 */
#region NameSpaces
using Interop.NET_IDE;
using System;
using System.Text;
using System.Windows.Forms;
#endregion

namespace Subtitle.Sync
{
    public partial class FormSync : Form
    {
        /// <summary>
        /// Settings source created anew by each Reload; button_click later reads its defaultFolder
        /// for the open-file dialog.
        /// </summary>
        private XML_Helper xmlHelper;

        #region Constructors
        public FormSync()
        {
            try
            {
                InitializeComponent();
                // Reload catches its own exceptions, so this catch mainly covers a failure inside
                // InitializeComponent.
                Reload();
            }
            catch (Exception ex)
            {
                WriteLog("Fail->" + ex.Message);
            }
        }
        #endregion


        #region Reload
        /// <summary>
        /// Resets the form to the stored settings: the date label, the backup and increase check
        /// boxes and the sync value. It also clears lbl_file, so the later fillListView finds no
        /// path and leaves the list empty. Reloading therefore forgets the open file.
        /// </summary>
        private void Reload()
        {
            try
            {
                tool_date.Text = DateTime.Now.ToLongDateString();
                // Default of 5 seconds, overwritten a few lines later by the XML value if readXML
                // succeeds.
                num_sync_value.Value = 5;
                lbl_file.Text = string.Empty;

                xmlHelper = new XML_Helper();
                xmlHelper.readXML();

                chk_backup_file.Checked = xmlHelper.backupFile;
                chk_increase.Checked = xmlHelper.increaseDec;
                num_sync_value.Value = xmlHelper.syncVal;

                fillListView();
            }
            catch (Exception ex)
            {
                WriteLog("Fail to Reload->" + ex.Message);
            }
        }
        #endregion

        #region fillListView
        /// <summary>
        /// Shows the file named in lbl_file as numbered rows. It clears the list first, so a blank
        /// or missing path leaves it empty. Numbers start at 1 and count raw file lines, matching
        /// the line_counter used by syncNow, so the start and until boxes refer to the numbers
        /// shown here.
        /// </summary>
        private void fillListView()
        {
            listView1.Items.Clear();
            Int64 line_counter = 0;
            try
            {
                if (lbl_file.Text.Trim() == "" || !System.IO.File.Exists(lbl_file.Text.Trim()))
                { return; }

                System.IO.StreamReader sr = new System.IO.StreamReader(lbl_file.Text.Trim());
                string str = "";

                while (!sr.EndOfStream)
                {
                    line_counter++;
                    str = sr.ReadLine();
                    listView1.Items.Add(new ListViewItem(new string[] { 
                line_counter.ToString(), str }));
                }
                sr.Close();
                sr.Dispose();

            }
            catch (Exception ex)
            {

                // The original exception is wrapped with context; callers such as button_click log
                // its message.
                throw new Exception("Fail to fill ListView->" + ex.Message);
            }
        }
        #endregion

        #region fillListBox
        private void fillListBox()
        {
        }
        #endregion

        #region button_click
        /// <summary>
        /// The caption string decides the action, so two buttons sharing a caption would both take
        /// the first matching branch. Every click first empties the log.
        /// </summary>
        private void button_click(string sender)
        {
            txt_log.Text = string.Empty;
            // if open File is clicked
            // we open dialog open file
            // then fill the list with the content of selected file
            try
            {
                if (sender == btn_open_file.Text.Trim())
                {
                    // Only the first open uses the configured default folder; after that the
                    // dialog keeps whatever directory it already holds.
                    if (openFileDialog1.InitialDirectory == null || openFileDialog1.InitialDirectory == string.Empty)
                    { openFileDialog1.InitialDirectory = xmlHelper.defaultFolder; }

                    if (openFileDialog1.ShowDialog() == DialogResult.OK)
                    {
                        DateTime dt1, dt2;
                        dt1 = DateTime.Now;
                        lbl_file.Text = openFileDialog1.FileName;
                        WriteLog("Starting reading file : " + lbl_file.Text.Trim());

                        fillListView();
                        // The end bound is limited to the file's line count and set to the last
                        // line of the file just opened.
                        num_line_end.Maximum = listView1.Items.Count;
                        num_line_end.Minimum = 0;
                        num_line_end.Value = listView1.Items.Count;
                        num_line_start.Minimum = 0;
                        num_line_start.Maximum = listView1.Items.Count;

                        dt2 = DateTime.Now;
                        // The "###,##0" format groups thousands, e.g. 1234 lines logs as "1,234"
                        // with the current culture's separator.
                        WriteLog(listView1.Items.Count.ToString("###,##0") + " Lines readed");
                        // The elapsed time is rounded to whole seconds as a short before it is
                        // formatted.
                        WriteLog("Reading File Complete IN : " + TIMER_CLASS.IntegerIntoTimeSerialFullFormat(Convert.ToInt16((dt2 - dt1).TotalSeconds)));
                    }
                }
                else if (sender == btn_sync_now.Text.Trim())
                {
                    string fileName = lbl_file.Text.Trim();
                    if (fileName == string.Empty)
                    { WriteLog("Please choose file to be Syncronize..."); return; }
                    // A zero shift is rejected here, so syncNow can assume a nonzero SyncVal.
                    if (num_sync_value.Value == 0)
                    { WriteLog("Sync Value can't be 0"); return; }

                    if (!System.IO.File.Exists(fileName))
                    { WriteLog("File : " + fileName + " Not exist..."); return; }

                    syncNow(fileName);
                }
                else if (sender == btn_about.Text.Trim())
                {
                    AboutBox1 about = new AboutBox1();
                    about.ShowDialog();
                }
                else if (sender == btn_reload.Text.Trim()) {
                    Reload();
                }
                else if (sender == btn_clear_log.Text.Trim()) {
                    txt_log.Text = string.Empty;
                }

            }
            catch (Exception ex)
            {
                WriteLog(ex.Message);
            }
        }
        #endregion

        #region btn_open_file_Click
        private void btn_open_file_Click(object sender, EventArgs e)
        {
            button_click(btn_open_file.Text.Trim());
        }
        #endregion

        #region btn_sync_now
        private void btn_sync_now_Click(object sender, EventArgs e)
        {
            button_click(btn_sync_now.Text.Trim());
        }
        #endregion

        #region btn_about
        private void btn_about_Click(object sender, EventArgs e)
        {
            button_click(btn_about.Text.Trim());
        }
        #endregion

        #region btn_clear_log_Click
        private void btn_clear_log_Click(object sender, EventArgs e)
        {
            button_click(btn_clear_log.Text.Trim());
        }
        #endregion

        #region btn_reload_Click
        private void btn_reload_Click(object sender, EventArgs e)
        {
            button_click(btn_reload.Text.Trim());
        }
        #endregion

        #region listBox1_SelectedIndexChanged
        private void listBox1_SelectedIndexChanged(object sender, EventArgs e)
        {

        }
        #endregion

        #region listView1_SelectedIndexChanged
        private void listView1_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (listView1.SelectedItems.Count < 1) { return; }

        }
        #endregion

        #region syncNow
        /// <summary>
        /// Rewrites fileName in place. The original is moved to a timestamped name, then read back
        /// line by line. Each in-range timing line is rebuilt, and the result is written under the
        /// original name. Any failure is rethrown with the current line number and text;
        /// button_click logs it.
        /// </summary>
        private void syncNow(string fileName)
        {
            DateTime dt1, dt2;

            System.IO.StreamReader sr = null;
            string line = string.Empty;
            string newLine, endLine, milliseconds;
            string[] parts;
            long line_counter = 0;
            long line_changed = 0;
            long SyncVal = Convert.ToInt64(num_sync_value.Value);
            long H, M, S, startSeconds, endSeconds, hours, minutes, seconds, lineEnd, lineStart;
            long.TryParse(num_line_start.Value.ToString(), out lineStart);
            long.TryParse(num_line_end.Value.ToString(), out lineEnd);
            StringBuilder sb = new StringBuilder();
            dt1 = DateTime.Now;
            try
            {
                //step one-rename original file as backup into filename + yyyy-MM-dd_hh_mm_ss + .ext
                string file_pathname = fileName;
                string file_name = System.IO.Path.GetFileNameWithoutExtension(file_pathname);
                string file_extension = System.IO.Path.GetExtension(file_pathname);
                string file_directory = System.IO.Path.GetDirectoryName(file_pathname);
                // The original file is moved aside under its name plus a local timestamp (12-hour
                // "hh", no AM/PM), e.g. "movie.srt" at 14:05:09 becomes
                // "movie2024-01-02_02_05_09.srt". The shifted text is then written under the
                // original name. When chk_backup_file is unticked, the moved copy is deleted
                // once the shifted text is written.
                string file_new = file_directory + @"\" + file_name + DateTime.Now.ToString("yyyy-MM-dd_hh_mm_ss") + file_extension;
                // After this move nothing exists at fileName, so the AppendAllText below starts a
                // new file there instead of adding to the old content.
                System.IO.File.Move(file_pathname, file_new);
                WriteLog("Success Backup File: " + file_pathname + " -> " + file_new);

                sr = new System.IO.StreamReader(file_new);
                WriteLog("Starting Synchronization");
                while (!sr.EndOfStream)
                {
                    line_counter++;
                    // Each line is trimmed before it is stored, so leading and trailing spaces are
                    // dropped from the whole file, not only from timing lines.
                    line = sr.ReadLine().Trim();
                    newLine = string.Empty;
                    endLine = string.Empty;
                    // lineStart and lineEnd are 1-based file line numbers from num_line_start and
                    // num_line_end, both inclusive. Lines outside that range are copied unchanged
                    // but still trimmed.
                    if (line_counter >= lineStart && line_counter <= lineEnd)
                    {
                        if (line.Contains("-->"))
                        {
                            H = 0;
                            M = 0;
                            S = 0;
                            milliseconds = string.Empty;
                            startSeconds = 0;
                            endSeconds = 0;
                            // Worked example: "00:01:02,500 --> 00:01:04,000" becomes
                            // "00:01:02:500 : 00:01:04:000". Splitting on ':' gives eight parts:
                            // "00","01","02","500 "," 00","01","04","000". Parts 0-2 and 4-6 are
                            // the two h/m/s triples, and parts 3 and 7 are the millisecond texts.
                            line = line.Replace("-->", ":");
                            line = line.Replace(",", ":");
                            // Counted once per timing line in range, and reported as "Changes
                            // Count" against the total line count.
                            line_changed++;
                            parts = line.Split(':');
                            long.TryParse(parts[0], out H);
                            long.TryParse(parts[1], out M);
                            long.TryParse(parts[2], out S);
                            // Milliseconds are kept as the original text (here "500 " with its
                            // trailing space) and are never shifted. Only whole seconds move.
                            milliseconds = parts[3];
                            // With the example and a +5 shift: 0*3600 + 1*60 + 2 = 62, and 62 + 5
                            // = 67 seconds.
                            startSeconds = H * 3600 + M * 60 + S;
                            if (chk_increase.Checked == true)
                            {
                                startSeconds = startSeconds + SyncVal;
                            }
                            else
                            {
                                // A decrease that would go below zero stops at 00:00:00.
                                startSeconds = Math.Max(0, startSeconds - SyncVal);
                            }
                            // The default integer parse accepts the leading space left in " 00",
                            // so the end hour still reads as 0.
                            long.TryParse(parts[4], out H);
                            long.TryParse(parts[5], out M);
                            long.TryParse(parts[6], out S);
                            endSeconds = H * 3600 + M * 60 + S;
                            if (chk_increase.Checked == true)
                            {
                                endSeconds = endSeconds + SyncVal;
                            }
                            else
                            {
                                endSeconds = Math.Max(0, endSeconds - SyncVal);
                            }

                            // Splits the seconds total back into clock parts. 67 gives 0 h, 1 m, 7
                            // s. Hours wrap modulo 24, so a start past 23:59:59 rolls over to 00.
                            hours = (startSeconds / 3600) % 24;
                            minutes = (startSeconds / 60) % 60;
                            seconds = startSeconds % 60;

                            // Each part is left-padded by prefixing "00" and keeping the last two
                            // characters, e.g. "7" -> "007" -> "07". This gives "00:01:07,500 "
                            // for the example.
                            newLine = ("00" + hours.ToString().Trim()).Substring(("00" + hours.ToString().Trim()).Length - 2, 2)
                                      + ":"
                                      + ("00" + minutes.ToString().Trim()).Substring(("00" + minutes.ToString().Trim()).Length - 2, 2)
                                      + ":"
                                      + ("00" + seconds.ToString().Trim()).Substring(("00" + seconds.ToString().Trim()).Length - 2, 2)
                                      + "," + milliseconds;

                            milliseconds = parts[7];
                            hours = (endSeconds / 3600) % 24;
                            minutes = (endSeconds / 60) % 60;
                            seconds = endSeconds % 60;

                            endLine = ("00" + hours.ToString().Trim()).Substring(("00" + hours.ToString().Trim()).Length - 2, 2)
                                      + ":"
                                      + ("00" + minutes.ToString().Trim()).Substring(("00" + minutes.ToString().Trim()).Length - 2, 2)
                                      + ":"
                                      + ("00" + seconds.ToString().Trim()).Substring(("00" + seconds.ToString().Trim()).Length - 2, 2)
                                      + "," + milliseconds;
                            // The rebuilt line is "00:01:07,500 --> 00:01:09,000", with the stray
                            // spaces around the millisecond texts removed by Trim.
                            line = newLine.Trim() + " --> " + endLine.Trim();
                        }
                    }
                    sb.AppendLine(line);
                }
                sr.Close();
                System.IO.File.AppendAllText(fileName, sb.ToString());
                if (!chk_backup_file.Checked) { System.IO.File.Delete(file_new); }
                dt2 = DateTime.Now;

                WriteLog("Changes Count: " + line_changed.ToString() + "/" + line_counter.ToString());
                WriteLog("Synchronization Complete IN : " + TIMER_CLASS.IntegerIntoTimeSerialFullFormat(Convert.ToInt16((dt2 - dt1).TotalSeconds)));
                WriteLog("Done 100%-------------------------------------------------------");
                // Re-reads lbl_file, which still names the original path, so the list now shows
                // the shifted content.
                fillListView();
            }
            catch (Exception ex)
            {
                // The reader is closed so the moved copy is not left locked. That copy stays under
                // its timestamped name, since the failure path neither moves it back nor deletes
                // it.
                if (sr != null) { sr.Close(); }
                throw new Exception("Fail to Sync.NOW,Line: " + line_counter.ToString() + ",Value: " + line + "->" + ex.Message);

            }
        }
        #endregion

        #region WriteLog
        /// <summary>
        /// Appends one timestamped line by rebuilding the whole text box content. Each call
        /// therefore copies all earlier log text.
        /// </summary>
        private void WriteLog(string messejNya)
        {
            this.txt_log.Text = txt_log.Text + "[" + DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToLongTimeString() + "] " + messejNya + Environment.NewLine;
        }
        #endregion

        /// <summary>
        /// Shows the current time in the same "yyyy-MM-dd_hh_mm_ss" format that syncNow uses for
        /// backup names.
        /// </summary>
        private void button1_Click(object sender, EventArgs e)
        {
            MessageBox.Show(DateTime.Now.ToString("yyyy-MM-dd_hh_mm_ss"));
        }

    }
}
