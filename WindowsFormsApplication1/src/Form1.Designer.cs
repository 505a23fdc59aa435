namespace WindowsFormsApplication1
{
    partial class Form1
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
            this.ToolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.ButtonScanAs = new System.Windows.Forms.Button();
            this.buttonScan = new System.Windows.Forms.Button();
            this.buttonClose = new System.Windows.Forms.Button();
            this.LinkLabel1 = new System.Windows.Forms.LinkLabel();
            this.LabelNotification = new System.Windows.Forms.Label();
            this.buttonView = new System.Windows.Forms.Button();
            this.ButtonSave = new System.Windows.Forms.Button();
            this.label1 = new System.Windows.Forms.Label();
            this.ListBox1 = new System.Windows.Forms.ListBox();
            this.ComboBox1 = new System.Windows.Forms.ComboBox();
            this.Label4 = new System.Windows.Forms.Label();
            this.ColumnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.ColumnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.ListView1 = new System.Windows.Forms.ListView();
            this.ButtonAbout = new System.Windows.Forms.Button();
            this.CheckBoxForceScan = new System.Windows.Forms.CheckBox();
            this.label2 = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // ButtonScanAs
            // 
            this.ButtonScanAs.FlatStyle = System.Windows.Forms.FlatStyle.System;
            this.ButtonScanAs.Location = new System.Drawing.Point(296, 310);
            this.ButtonScanAs.Name = "ButtonScanAs";
            this.ButtonScanAs.Size = new System.Drawing.Size(135, 23);
            this.ButtonScanAs.TabIndex = 4;
            this.ButtonScanAs.Text = "Sca&n As Adiministrator";
            this.ToolTip1.SetToolTip(this.ButtonScanAs, "Start scan");
            this.ButtonScanAs.UseVisualStyleBackColor = true;
            this.ButtonScanAs.Click += new System.EventHandler(this.ButtonScanAs_Click);
            // 
            // buttonScan
            // 
            this.buttonScan.Location = new System.Drawing.Point(215, 310);
            this.buttonScan.Name = "buttonScan";
            this.buttonScan.Size = new System.Drawing.Size(75, 23);
            this.buttonScan.TabIndex = 3;
            this.buttonScan.Text = "&Scan";
            this.ToolTip1.SetToolTip(this.buttonScan, "Start scan");
            this.buttonScan.UseVisualStyleBackColor = true;
            this.buttonScan.Click += new System.EventHandler(this.buttonScan_Click);
            // 
            // buttonClose
            // 
            this.buttonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.buttonClose.Location = new System.Drawing.Point(437, 310);
            this.buttonClose.Name = "buttonClose";
            this.buttonClose.Size = new System.Drawing.Size(75, 23);
            this.buttonClose.TabIndex = 6;
            this.buttonClose.Text = "&Close";
            this.ToolTip1.SetToolTip(this.buttonClose, "Close this program");
            this.buttonClose.UseVisualStyleBackColor = true;
            this.buttonClose.Click += new System.EventHandler(this.buttonClose_Click);
            // 
            // LinkLabel1
            // 
            this.LinkLabel1.AutoSize = true;
            this.LinkLabel1.Location = new System.Drawing.Point(371, 253);
            this.LinkLabel1.Name = "LinkLabel1";
            this.LinkLabel1.Size = new System.Drawing.Size(28, 13);
            this.LinkLabel1.TabIndex = 2;
            this.LinkLabel1.TabStop = true;
            this.LinkLabel1.Text = "here";
            this.ToolTip1.SetToolTip(this.LinkLabel1, "Reload");
            this.LinkLabel1.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.LinkLabel1_LinkClicked);
            // 
            // LabelNotification
            // 
            this.LabelNotification.AutoEllipsis = true;
            this.LabelNotification.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.LabelNotification.Location = new System.Drawing.Point(14, 274);
            this.LabelNotification.Name = "LabelNotification";
            this.LabelNotification.Size = new System.Drawing.Size(492, 23);
            this.LabelNotification.TabIndex = 39;
            // 
            // buttonView
            // 
            this.buttonView.Location = new System.Drawing.Point(14, 309);
            this.buttonView.Name = "buttonView";
            this.buttonView.Size = new System.Drawing.Size(75, 23);
            this.buttonView.TabIndex = 4;
            this.buttonView.Text = "Vie&w Errors";
            this.buttonView.UseVisualStyleBackColor = true;
            this.buttonView.Visible = false;
            this.buttonView.Click += new System.EventHandler(this.buttonView_Click);
            // 
            // ButtonSave
            // 
            this.ButtonSave.Location = new System.Drawing.Point(95, 309);
            this.ButtonSave.Name = "ButtonSave";
            this.ButtonSave.Size = new System.Drawing.Size(75, 23);
            this.ButtonSave.TabIndex = 5;
            this.ButtonSave.Text = "Sa&ve Errors";
            this.ButtonSave.UseVisualStyleBackColor = true;
            this.ButtonSave.Visible = false;
            this.ButtonSave.Click += new System.EventHandler(this.ButtonSave_Click);
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(61, 253);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(313, 13);
            this.label1.TabIndex = 40;
            this.label1.Text = "Select device to scan for Shortcut or Connect a device and click";
            // 
            // ListBox1
            // 
            this.ListBox1.FormattingEnabled = true;
            this.ListBox1.HorizontalScrollbar = true;
            this.ListBox1.Location = new System.Drawing.Point(17, 92);
            this.ListBox1.Name = "ListBox1";
            this.ListBox1.Size = new System.Drawing.Size(483, 160);
            this.ListBox1.TabIndex = 1;
            this.ListBox1.Visible = false;
            // 
            // ComboBox1
            // 
            this.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ComboBox1.FormattingEnabled = true;
            this.ComboBox1.Items.AddRange(new object[] {
            "Smart Scan(Recommended)",
            "Custom Scan",
            "No Selection"});
            this.ComboBox1.Location = new System.Drawing.Point(17, 66);
            this.ComboBox1.Name = "ComboBox1";
            this.ComboBox1.Size = new System.Drawing.Size(171, 21);
            this.ComboBox1.TabIndex = 0;
            this.ComboBox1.SelectedValueChanged += new System.EventHandler(this.ComboBox1_SelectedValueChanged);
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(14, 50);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(66, 13);
            this.Label4.TabIndex = 41;
            this.Label4.Text = "Scan profile:";
            // 
            // ColumnHeader1
            // 
            this.ColumnHeader1.Width = 150;
            // 
            // ColumnHeader2
            // 
            this.ColumnHeader2.Width = 150;
            // 
            // ListView1
            // 
            this.ListView1.CheckBoxes = true;
            this.ListView1.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.ColumnHeader1,
            this.ColumnHeader2});
            this.ListView1.FullRowSelect = true;
            this.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None;
            this.ListView1.Location = new System.Drawing.Point(17, 92);
            this.ListView1.Name = "ListView1";
            this.ListView1.Size = new System.Drawing.Size(483, 158);
            this.ListView1.TabIndex = 31;
            this.ListView1.UseCompatibleStateImageBehavior = false;
            this.ListView1.View = System.Windows.Forms.View.Details;
            this.ListView1.ItemChecked += new System.Windows.Forms.ItemCheckedEventHandler(this.ListView1_ItemChecked);
            // 
            // ButtonAbout
            // 
            this.ButtonAbout.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.ButtonAbout.Location = new System.Drawing.Point(441, 40);
            this.ButtonAbout.Name = "ButtonAbout";
            this.ButtonAbout.Size = new System.Drawing.Size(60, 23);
            this.ButtonAbout.TabIndex = 27;
            this.ButtonAbout.Text = "&About";
            this.ToolTip1.SetToolTip(this.ButtonAbout, "Info about the developer");
            this.ButtonAbout.UseVisualStyleBackColor = true;
            this.ButtonAbout.Visible = false;
            this.ButtonAbout.Click += new System.EventHandler(this.ButtonAbout_Click);
            // 
            // CheckBoxForceScan
            // 
            this.CheckBoxForceScan.AutoSize = true;
            this.CheckBoxForceScan.Location = new System.Drawing.Point(407, 69);
            this.CheckBoxForceScan.Name = "CheckBoxForceScan";
            this.CheckBoxForceScan.Size = new System.Drawing.Size(93, 17);
            this.CheckBoxForceScan.TabIndex = 29;
            this.CheckBoxForceScan.Text = "&In-depth Scan";
            this.CheckBoxForceScan.UseVisualStyleBackColor = true;
            this.CheckBoxForceScan.CheckedChanged += new System.EventHandler(this.CheckBoxForceScan_CheckedChanged);
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 10F);
            this.label2.Location = new System.Drawing.Point(14, 9);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(513, 34);
            this.label2.TabIndex = 42;
            this.label2.Text = "Secure USB finds and removes a virus that creates unwanted shortcuts on your \r\nUSBs and PC folders.";
            // 
            // Form1
            // 
            this.AcceptButton = this.buttonScan;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.buttonClose;
            this.ClientSize = new System.Drawing.Size(527, 349);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.CheckBoxForceScan);
            this.Controls.Add(this.ButtonScanAs);
            this.Controls.Add(this.ButtonAbout);
            this.Controls.Add(this.LabelNotification);
            this.Controls.Add(this.ListView1);
            this.Controls.Add(this.buttonView);
            this.Controls.Add(this.buttonScan);
            this.Controls.Add(this.buttonClose);
            this.Controls.Add(this.ButtonSave);
            this.Controls.Add(this.Label4);
            this.Controls.Add(this.ComboBox1);
            this.Controls.Add(this.LinkLabel1);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.ListBox1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.MaximizeBox = false;
            this.Name = "Form1";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Secure USB";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form1_FormClosing);
            this.Load += new System.EventHandler(this.Form1_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.ToolTip ToolTip1;
        private System.Windows.Forms.Button ButtonScanAs;
        private System.Windows.Forms.Button buttonScan;
        private System.Windows.Forms.Button buttonClose;
        internal System.Windows.Forms.LinkLabel LinkLabel1;
        internal System.Windows.Forms.Label LabelNotification;
        private System.Windows.Forms.Button buttonView;
        private System.Windows.Forms.Button ButtonSave;
        private System.Windows.Forms.Label label1;
        internal System.Windows.Forms.ListBox ListBox1;
        internal System.Windows.Forms.ComboBox ComboBox1;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.ColumnHeader ColumnHeader1;
        internal System.Windows.Forms.ColumnHeader ColumnHeader2;
        private System.Windows.Forms.ListView ListView1;
        private System.Windows.Forms.Button ButtonAbout;
        internal System.Windows.Forms.CheckBox CheckBoxForceScan;
        private System.Windows.Forms.Label label2;
    }
}
