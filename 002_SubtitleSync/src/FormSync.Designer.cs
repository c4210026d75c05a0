namespace Subtitle.Sync
{
    partial class FormSync
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FormSync));
            this.toolStrip1 = new System.Windows.Forms.ToolStrip();
            this.btn_reload = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.btn_open_file = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.btn_sync_now = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator4 = new System.Windows.Forms.ToolStripSeparator();
            this.btn_about = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator3 = new System.Windows.Forms.ToolStripSeparator();
            this.lbl_file = new System.Windows.Forms.ToolStripLabel();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.btn_clear_log = new System.Windows.Forms.Button();
            this.openFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            this.panel_fill = new System.Windows.Forms.Panel();
            this.listView1 = new System.Windows.Forms.ListView();
            this.col_line = new System.Windows.Forms.ColumnHeader();
            this.col_text = new System.Windows.Forms.ColumnHeader();
            this.panel_fill_header = new System.Windows.Forms.Panel();
            this.groupBox2 = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.num_line_end = new System.Windows.Forms.NumericUpDown();
            this.num_sync_value = new System.Windows.Forms.NumericUpDown();
            this.label4 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.num_line_start = new System.Windows.Forms.NumericUpDown();
            this.label3 = new System.Windows.Forms.Label();
            this.groupBox1 = new System.Windows.Forms.GroupBox();
            this.chk_backup_file = new System.Windows.Forms.CheckBox();
            this.chk_increase = new System.Windows.Forms.CheckBox();
            this.txt_log = new System.Windows.Forms.TextBox();
            this.panel_footer = new System.Windows.Forms.Panel();
            this.panel_footer_footer = new System.Windows.Forms.Panel();
            this.statusStrip1 = new System.Windows.Forms.StatusStrip();
            this.tool_date = new System.Windows.Forms.ToolStripStatusLabel();
            this.panel_foot_header = new System.Windows.Forms.Panel();
            this.toolStrip1.SuspendLayout();
            this.panel_fill.SuspendLayout();
            this.panel_fill_header.SuspendLayout();
            this.groupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.num_line_end)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.num_sync_value)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.num_line_start)).BeginInit();
            this.groupBox1.SuspendLayout();
            this.panel_footer.SuspendLayout();
            this.panel_footer_footer.SuspendLayout();
            this.statusStrip1.SuspendLayout();
            this.panel_foot_header.SuspendLayout();
            this.SuspendLayout();
            // 
            // toolStrip1
            // 
            this.toolStrip1.AutoSize = false;
            this.toolStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.btn_reload,
            this.toolStripSeparator2,
            this.btn_open_file,
            this.toolStripSeparator1,
            this.btn_sync_now,
            this.toolStripSeparator4,
            this.btn_about,
            this.toolStripSeparator3,
            this.lbl_file});
            this.toolStrip1.Location = new System.Drawing.Point(0, 0);
            this.toolStrip1.Name = "toolStrip1";
            this.toolStrip1.Size = new System.Drawing.Size(1250, 63);
            this.toolStrip1.TabIndex = 1;
            this.toolStrip1.Text = "toolStrip1";
            // 
            // btn_reload
            // 
            this.btn_reload.AutoSize = false;
            this.btn_reload.Image = ((System.Drawing.Image)(resources.GetObject("btn_reload.Image")));
            this.btn_reload.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btn_reload.Name = "btn_reload";
            this.btn_reload.Size = new System.Drawing.Size(60, 50);
            this.btn_reload.Text = "Reload";
            this.btn_reload.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btn_reload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.btn_reload.ToolTipText = "Reload Configuration";
            this.btn_reload.Click += new System.EventHandler(this.btn_reload_Click);
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(6, 63);
            // 
            // btn_open_file
            // 
            this.btn_open_file.AutoSize = false;
            this.btn_open_file.Image = ((System.Drawing.Image)(resources.GetObject("btn_open_file.Image")));
            this.btn_open_file.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btn_open_file.Name = "btn_open_file";
            this.btn_open_file.Size = new System.Drawing.Size(60, 50);
            this.btn_open_file.Text = "Open File";
            this.btn_open_file.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btn_open_file.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.btn_open_file.ToolTipText = "Open Subtitle File";
            this.btn_open_file.Click += new System.EventHandler(this.btn_open_file_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(6, 63);
            // 
            // btn_sync_now
            // 
            this.btn_sync_now.AutoSize = false;
            this.btn_sync_now.Image = ((System.Drawing.Image)(resources.GetObject("btn_sync_now.Image")));
            this.btn_sync_now.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btn_sync_now.Name = "btn_sync_now";
            this.btn_sync_now.Size = new System.Drawing.Size(60, 50);
            this.btn_sync_now.Text = "Sync Now";
            this.btn_sync_now.TextAlign = System.Drawing.ContentAlignment.BottomCenter;
            this.btn_sync_now.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText;
            this.btn_sync_now.ToolTipText = "Sync Subtitle Now!!!";
            this.btn_sync_now.Click += new System.EventHandler(this.btn_sync_now_Click);
            // 
            // toolStripSeparator4
            // 
            this.toolStripSeparator4.Name = "toolStripSeparator4";
            this.toolStripSeparator4.Size = new System.Drawing.Size(6, 63);
            // 
            // btn_about
            // 
            this.btn_about.AutoSize = false;
            this.btn_about.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            this.btn_about.Image = ((System.Drawing.Image)(resources.GetObject("btn_about.Image")));
            this.btn_about.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.btn_about.Name = "btn_about";
            this.btn_about.Size = new System.Drawing.Size(60, 60);
            this.btn_about.Text = "About";
            this.btn_about.ToolTipText = "About Subtitle Synchronization";
            this.btn_about.Click += new System.EventHandler(this.btn_about_Click);
            // 
            // toolStripSeparator3
            // 
            this.toolStripSeparator3.Name = "toolStripSeparator3";
            this.toolStripSeparator3.Size = new System.Drawing.Size(6, 63);
            // 
            // lbl_file
            // 
            this.lbl_file.Name = "lbl_file";
            this.lbl_file.Size = new System.Drawing.Size(86, 60);
            this.lbl_file.Text = "toolStripLabel1";
            // 
            // toolTip1
            // 
            this.toolTip1.IsBalloon = true;
            // 
            // btn_clear_log
            // 
            this.btn_clear_log.Location = new System.Drawing.Point(3, 3);
            this.btn_clear_log.Name = "btn_clear_log";
            this.btn_clear_log.Size = new System.Drawing.Size(75, 37);
            this.btn_clear_log.TabIndex = 5;
            this.btn_clear_log.Text = "Clear Log";
            this.toolTip1.SetToolTip(this.btn_clear_log, "Clear Log");
            this.btn_clear_log.UseVisualStyleBackColor = true;
            this.btn_clear_log.Click += new System.EventHandler(this.btn_clear_log_Click);
            // 
            // openFileDialog1
            // 
            this.openFileDialog1.FileName = "openFileDialog1";
            // 
            // panel_fill
            // 
            this.panel_fill.AutoSize = true;
            this.panel_fill.Controls.Add(this.listView1);
            this.panel_fill.Controls.Add(this.panel_fill_header);
            this.panel_fill.Dock = System.Windows.Forms.DockStyle.Fill;
            this.panel_fill.Location = new System.Drawing.Point(0, 63);
            this.panel_fill.Name = "panel_fill";
            this.panel_fill.Size = new System.Drawing.Size(1250, 287);
            this.panel_fill.TabIndex = 4;
            // 
            // listView1
            // 
            this.listView1.BackColor = System.Drawing.Color.Black;
            this.listView1.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.col_line,
            this.col_text});
            this.listView1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.listView1.ForeColor = System.Drawing.Color.White;
            this.listView1.FullRowSelect = true;
            this.listView1.Location = new System.Drawing.Point(0, 73);
            this.listView1.Name = "listView1";
            this.listView1.Size = new System.Drawing.Size(1250, 214);
            this.listView1.TabIndex = 6;
            this.listView1.UseCompatibleStateImageBehavior = false;
            this.listView1.View = System.Windows.Forms.View.Details;
            this.listView1.SelectedIndexChanged += new System.EventHandler(this.listView1_SelectedIndexChanged);
            // 
            // col_line
            // 
            this.col_line.Text = "Line";
            // 
            // col_text
            // 
            this.col_text.Text = "Text";
            this.col_text.Width = 1100;
            // 
            // panel_fill_header
            // 
            this.panel_fill_header.BackColor = System.Drawing.SystemColors.Control;
            this.panel_fill_header.Controls.Add(this.groupBox2);
            this.panel_fill_header.Controls.Add(this.groupBox1);
            this.panel_fill_header.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel_fill_header.Location = new System.Drawing.Point(0, 0);
            this.panel_fill_header.Name = "panel_fill_header";
            this.panel_fill_header.Size = new System.Drawing.Size(1250, 73);
            this.panel_fill_header.TabIndex = 4;
            // 
            // groupBox2
            // 
            this.groupBox2.Controls.Add(this.label1);
            this.groupBox2.Controls.Add(this.num_line_end);
            this.groupBox2.Controls.Add(this.num_sync_value);
            this.groupBox2.Controls.Add(this.label4);
            this.groupBox2.Controls.Add(this.label2);
            this.groupBox2.Controls.Add(this.num_line_start);
            this.groupBox2.Controls.Add(this.label3);
            this.groupBox2.Location = new System.Drawing.Point(206, 0);
            this.groupBox2.Name = "groupBox2";
            this.groupBox2.Size = new System.Drawing.Size(290, 73);
            this.groupBox2.TabIndex = 9;
            this.groupBox2.TabStop = false;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(6, 19);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(89, 13);
            this.label1.TabIndex = 0;
            this.label1.Text = "Syncronize Value";
            // 
            // num_line_end
            // 
            this.num_line_end.Location = new System.Drawing.Point(213, 38);
            this.num_line_end.Maximum = new decimal(new int[] {
            120,
            0,
            0,
            0});
            this.num_line_end.Name = "num_line_end";
            this.num_line_end.Size = new System.Drawing.Size(64, 20);
            this.num_line_end.TabIndex = 8;
            // 
            // num_sync_value
            // 
            this.num_sync_value.Increment = new decimal(new int[] {
            5,
            0,
            0,
            0});
            this.num_sync_value.Location = new System.Drawing.Point(101, 17);
            this.num_sync_value.Maximum = new decimal(new int[] {
            120,
            0,
            0,
            0});
            this.num_sync_value.Name = "num_sync_value";
            this.num_sync_value.Size = new System.Drawing.Size(64, 20);
            this.num_sync_value.TabIndex = 1;
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(171, 40);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(28, 13);
            this.label4.TabIndex = 7;
            this.label4.Text = "Until";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(171, 20);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(55, 13);
            this.label2.TabIndex = 2;
            this.label2.Text = "(Seconds)";
            // 
            // num_line_start
            // 
            this.num_line_start.Location = new System.Drawing.Point(101, 38);
            this.num_line_start.Maximum = new decimal(new int[] {
            120,
            0,
            0,
            0});
            this.num_line_start.Name = "num_line_start";
            this.num_line_start.Size = new System.Drawing.Size(64, 20);
            this.num_line_start.TabIndex = 6;
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(6, 40);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(75, 13);
            this.label3.TabIndex = 5;
            this.label3.Text = "Start from Line";
            // 
            // groupBox1
            // 
            this.groupBox1.Controls.Add(this.chk_backup_file);
            this.groupBox1.Controls.Add(this.chk_increase);
            this.groupBox1.Dock = System.Windows.Forms.DockStyle.Left;
            this.groupBox1.Location = new System.Drawing.Point(0, 0);
            this.groupBox1.Name = "groupBox1";
            this.groupBox1.Size = new System.Drawing.Size(200, 73);
            this.groupBox1.TabIndex = 4;
            this.groupBox1.TabStop = false;
            // 
            // chk_backup_file
            // 
            this.chk_backup_file.AutoSize = true;
            this.chk_backup_file.Checked = true;
            this.chk_backup_file.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chk_backup_file.Location = new System.Drawing.Point(6, 39);
            this.chk_backup_file.Name = "chk_backup_file";
            this.chk_backup_file.Size = new System.Drawing.Size(142, 17);
            this.chk_backup_file.TabIndex = 4;
            this.chk_backup_file.Text = "Backup File before Sync";
            this.chk_backup_file.UseVisualStyleBackColor = true;
            // 
            // chk_increase
            // 
            this.chk_increase.AutoSize = true;
            this.chk_increase.Checked = true;
            this.chk_increase.CheckState = System.Windows.Forms.CheckState.Checked;
            this.chk_increase.Location = new System.Drawing.Point(6, 16);
            this.chk_increase.Name = "chk_increase";
            this.chk_increase.Size = new System.Drawing.Size(94, 17);
            this.chk_increase.TabIndex = 3;
            this.chk_increase.Text = "Increase.Sync";
            this.chk_increase.UseVisualStyleBackColor = true;
            // 
            // txt_log
            // 
            this.txt_log.BackColor = System.Drawing.Color.White;
            this.txt_log.Dock = System.Windows.Forms.DockStyle.Fill;
            this.txt_log.Location = new System.Drawing.Point(0, 45);
            this.txt_log.Multiline = true;
            this.txt_log.Name = "txt_log";
            this.txt_log.ReadOnly = true;
            this.txt_log.ScrollBars = System.Windows.Forms.ScrollBars.Both;
            this.txt_log.Size = new System.Drawing.Size(1250, 106);
            this.txt_log.TabIndex = 4;
            // 
            // panel_footer
            // 
            this.panel_footer.Controls.Add(this.txt_log);
            this.panel_footer.Controls.Add(this.panel_footer_footer);
            this.panel_footer.Controls.Add(this.panel_foot_header);
            this.panel_footer.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel_footer.Location = new System.Drawing.Point(0, 350);
            this.panel_footer.Name = "panel_footer";
            this.panel_footer.Size = new System.Drawing.Size(1250, 177);
            this.panel_footer.TabIndex = 6;
            // 
            // panel_footer_footer
            // 
            this.panel_footer_footer.Controls.Add(this.statusStrip1);
            this.panel_footer_footer.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panel_footer_footer.Location = new System.Drawing.Point(0, 151);
            this.panel_footer_footer.Name = "panel_footer_footer";
            this.panel_footer_footer.Size = new System.Drawing.Size(1250, 26);
            this.panel_footer_footer.TabIndex = 8;
            // 
            // statusStrip1
            // 
            this.statusStrip1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.statusStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tool_date});
            this.statusStrip1.Location = new System.Drawing.Point(0, 0);
            this.statusStrip1.Name = "statusStrip1";
            this.statusStrip1.Size = new System.Drawing.Size(1250, 26);
            this.statusStrip1.TabIndex = 5;
            this.statusStrip1.Text = "statusStrip1";
            // 
            // tool_date
            // 
            this.tool_date.Name = "tool_date";
            this.tool_date.Size = new System.Drawing.Size(118, 21);
            this.tool_date.Text = "toolStripStatusLabel1";
            // 
            // panel_foot_header
            // 
            this.panel_foot_header.BackColor = System.Drawing.SystemColors.Control;
            this.panel_foot_header.Controls.Add(this.btn_clear_log);
            this.panel_foot_header.Dock = System.Windows.Forms.DockStyle.Top;
            this.panel_foot_header.Location = new System.Drawing.Point(0, 0);
            this.panel_foot_header.Name = "panel_foot_header";
            this.panel_foot_header.Size = new System.Drawing.Size(1250, 45);
            this.panel_foot_header.TabIndex = 6;
            // 
            // FormSync
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1250, 527);
            this.Controls.Add(this.panel_fill);
            this.Controls.Add(this.panel_footer);
            this.Controls.Add(this.toolStrip1);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "FormSync";
            this.Text = "Subtitle Synchronization";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.toolStrip1.ResumeLayout(false);
            this.toolStrip1.PerformLayout();
            this.panel_fill.ResumeLayout(false);
            this.panel_fill_header.ResumeLayout(false);
            this.groupBox2.ResumeLayout(false);
            this.groupBox2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.num_line_end)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.num_sync_value)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.num_line_start)).EndInit();
            this.groupBox1.ResumeLayout(false);
            this.groupBox1.PerformLayout();
            this.panel_footer.ResumeLayout(false);
            this.panel_footer.PerformLayout();
            this.panel_footer_footer.ResumeLayout(false);
            this.panel_footer_footer.PerformLayout();
            this.statusStrip1.ResumeLayout(false);
            this.statusStrip1.PerformLayout();
            this.panel_foot_header.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.ToolStrip toolStrip1;
        private System.Windows.Forms.ToolStripButton btn_open_file;
        private System.Windows.Forms.ToolTip toolTip1;
        private System.Windows.Forms.OpenFileDialog openFileDialog1;
        private System.Windows.Forms.Panel panel_fill;
        private System.Windows.Forms.TextBox txt_log;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripButton btn_sync_now;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
        private System.Windows.Forms.ToolStripLabel lbl_file;
        private System.Windows.Forms.Panel panel_footer;
        private System.Windows.Forms.StatusStrip statusStrip1;
        private System.Windows.Forms.ToolStripStatusLabel tool_date;
        private System.Windows.Forms.Panel panel_foot_header;
        private System.Windows.Forms.Button btn_clear_log;
        private System.Windows.Forms.Panel panel_footer_footer;
        private System.Windows.Forms.Panel panel_fill_header;
        private System.Windows.Forms.NumericUpDown num_sync_value;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.CheckBox chk_increase;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.CheckBox chk_backup_file;
        private System.Windows.Forms.ListView listView1;
        private System.Windows.Forms.ColumnHeader col_line;
        private System.Windows.Forms.ColumnHeader col_text;
        private System.Windows.Forms.NumericUpDown num_line_end;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.NumericUpDown num_line_start;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.ToolStripButton btn_about;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator3;
        private System.Windows.Forms.ToolStripButton btn_reload;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator4;
    }
}
