namespace Sample
{
    partial class fmMain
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
            this.bkRefresh = new System.Windows.Forms.Button();
            this.label1 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.lbVer = new System.Windows.Forms.Label();
            this.lbName = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.lbGUID = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.lbMask = new System.Windows.Forms.Label();
            this.label7 = new System.Windows.Forms.Label();
            this.lbIP = new System.Windows.Forms.Label();
            this.label9 = new System.Windows.Forms.Label();
            this.lbEn = new System.Windows.Forms.Label();
            this.label11 = new System.Windows.Forms.Label();
            this.lbDHCP = new System.Windows.Forms.Label();
            this.label12 = new System.Windows.Forms.Label();
            this.lbGateway = new System.Windows.Forms.Label();
            this.label17 = new System.Windows.Forms.Label();
            this.lbDNS = new System.Windows.Forms.Label();
            this.label23 = new System.Windows.Forms.Label();
            this.lbAFir = new System.Windows.Forms.Label();
            this.label25 = new System.Windows.Forms.Label();
            this.bkEnable = new System.Windows.Forms.Button();
            this.bkIPSet = new System.Windows.Forms.Button();
            this.bkProperties = new System.Windows.Forms.Button();
            this.bkMACSet = new System.Windows.Forms.Button();
            this.bkFirewall = new System.Windows.Forms.Button();
            this.bkPing = new System.Windows.Forms.Button();
            this.bkClose = new System.Windows.Forms.Button();
            this.menuStrip1 = new System.Windows.Forms.MenuStrip();
            this.fileToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.enableLogToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.disableLogToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.refreshToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.toolStripSeparator2 = new System.Windows.Forms.ToolStripSeparator();
            this.exitToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.helpToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.homepageToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
            this.lv = new System.Windows.Forms.ListView();
            this.lvName = new System.Windows.Forms.ColumnHeader();
            this.lvState = new System.Windows.Forms.ColumnHeader();
            this.lvIP = new System.Windows.Forms.ColumnHeader();
            this.lvMask = new System.Windows.Forms.ColumnHeader();
            this.lvGateway = new System.Windows.Forms.ColumnHeader();
            this.lvDHCP = new System.Windows.Forms.ColumnHeader();
            this.label13 = new System.Windows.Forms.Label();
            this.lbMAC = new System.Windows.Forms.Label();
            this.menuStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // bkRefresh
            // 
            this.bkRefresh.Location = new System.Drawing.Point(726, 67);
            this.bkRefresh.Name = "bkRefresh";
            this.bkRefresh.Size = new System.Drawing.Size(75, 23);
            this.bkRefresh.TabIndex = 1;
            this.bkRefresh.Text = "Refresh";
            this.bkRefresh.UseVisualStyleBackColor = true;
            this.bkRefresh.Click += new System.EventHandler(this.bkRefresh_Click);
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(15, 51);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(106, 13);
            this.label1.TabIndex = 2;
            this.label1.Text = "Net Device Manager";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(15, 31);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(78, 13);
            this.label2.TabIndex = 3;
            this.label2.Text = "Library version:";
            // 
            // lbVer
            // 
            this.lbVer.AutoSize = true;
            this.lbVer.Location = new System.Drawing.Point(99, 31);
            this.lbVer.Name = "lbVer";
            this.lbVer.Size = new System.Drawing.Size(16, 13);
            this.lbVer.TabIndex = 4;
            this.lbVer.Text = "---";
            // 
            // lbName
            // 
            this.lbName.AutoSize = true;
            this.lbName.Location = new System.Drawing.Point(99, 320);
            this.lbName.Name = "lbName";
            this.lbName.Size = new System.Drawing.Size(16, 13);
            this.lbName.TabIndex = 6;
            this.lbName.Text = "---";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(15, 320);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(38, 13);
            this.label4.TabIndex = 5;
            this.label4.Text = "Name:";
            // 
            // lbGUID
            // 
            this.lbGUID.AutoSize = true;
            this.lbGUID.Location = new System.Drawing.Point(99, 337);
            this.lbGUID.Name = "lbGUID";
            this.lbGUID.Size = new System.Drawing.Size(16, 13);
            this.lbGUID.TabIndex = 8;
            this.lbGUID.Text = "---";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(15, 337);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(37, 13);
            this.label5.TabIndex = 7;
            this.label5.Text = "GUID:";
            // 
            // lbMask
            // 
            this.lbMask.AutoSize = true;
            this.lbMask.Location = new System.Drawing.Point(99, 371);
            this.lbMask.Name = "lbMask";
            this.lbMask.Size = new System.Drawing.Size(16, 13);
            this.lbMask.TabIndex = 12;
            this.lbMask.Text = "---";
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(15, 371);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(36, 13);
            this.label7.TabIndex = 11;
            this.label7.Text = "Mask:";
            // 
            // lbIP
            // 
            this.lbIP.AutoSize = true;
            this.lbIP.Location = new System.Drawing.Point(99, 354);
            this.lbIP.Name = "lbIP";
            this.lbIP.Size = new System.Drawing.Size(16, 13);
            this.lbIP.TabIndex = 10;
            this.lbIP.Text = "---";
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(15, 354);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(20, 13);
            this.label9.TabIndex = 9;
            this.label9.Text = "IP:";
            // 
            // lbEn
            // 
            this.lbEn.AutoSize = true;
            this.lbEn.Location = new System.Drawing.Point(99, 439);
            this.lbEn.Name = "lbEn";
            this.lbEn.Size = new System.Drawing.Size(16, 13);
            this.lbEn.TabIndex = 20;
            this.lbEn.Text = "---";
            // 
            // label11
            // 
            this.label11.AutoSize = true;
            this.label11.Location = new System.Drawing.Point(15, 439);
            this.label11.Name = "label11";
            this.label11.Size = new System.Drawing.Size(35, 13);
            this.label11.TabIndex = 19;
            this.label11.Text = "State:";
            // 
            // lbDHCP
            // 
            this.lbDHCP.AutoSize = true;
            this.lbDHCP.Location = new System.Drawing.Point(99, 405);
            this.lbDHCP.Name = "lbDHCP";
            this.lbDHCP.Size = new System.Drawing.Size(16, 13);
            this.lbDHCP.TabIndex = 16;
            this.lbDHCP.Text = "---";
            // 
            // label12
            // 
            this.label12.AutoSize = true;
            this.label12.Location = new System.Drawing.Point(15, 405);
            this.label12.Name = "label12";
            this.label12.Size = new System.Drawing.Size(40, 13);
            this.label12.TabIndex = 15;
            this.label12.Text = "DHCP:";
            // 
            // lbGateway
            // 
            this.lbGateway.AutoSize = true;
            this.lbGateway.Location = new System.Drawing.Point(99, 388);
            this.lbGateway.Name = "lbGateway";
            this.lbGateway.Size = new System.Drawing.Size(16, 13);
            this.lbGateway.TabIndex = 14;
            this.lbGateway.Text = "---";
            // 
            // label17
            // 
            this.label17.AutoSize = true;
            this.label17.Location = new System.Drawing.Point(15, 388);
            this.label17.Name = "label17";
            this.label17.Size = new System.Drawing.Size(52, 13);
            this.label17.TabIndex = 13;
            this.label17.Text = "Gateway:";
            // 
            // lbDNS
            // 
            this.lbDNS.AutoSize = true;
            this.lbDNS.Location = new System.Drawing.Point(99, 473);
            this.lbDNS.Name = "lbDNS";
            this.lbDNS.Size = new System.Drawing.Size(16, 13);
            this.lbDNS.TabIndex = 24;
            this.lbDNS.Text = "---";
            // 
            // label23
            // 
            this.label23.AutoSize = true;
            this.label23.Location = new System.Drawing.Point(15, 473);
            this.label23.Name = "label23";
            this.label23.Size = new System.Drawing.Size(33, 13);
            this.label23.TabIndex = 23;
            this.label23.Text = "DNS:";
            // 
            // lbAFir
            // 
            this.lbAFir.AutoSize = true;
            this.lbAFir.Location = new System.Drawing.Point(99, 456);
            this.lbAFir.Name = "lbAFir";
            this.lbAFir.Size = new System.Drawing.Size(16, 13);
            this.lbAFir.TabIndex = 22;
            this.lbAFir.Text = "---";
            // 
            // label25
            // 
            this.label25.AutoSize = true;
            this.label25.Location = new System.Drawing.Point(15, 456);
            this.label25.Name = "label25";
            this.label25.Size = new System.Drawing.Size(71, 13);
            this.label25.TabIndex = 21;
            this.label25.Text = "Firewall state:";
            // 
            // bkEnable
            // 
            this.bkEnable.Location = new System.Drawing.Point(18, 531);
            this.bkEnable.Name = "bkEnable";
            this.bkEnable.Size = new System.Drawing.Size(93, 23);
            this.bkEnable.TabIndex = 25;
            this.bkEnable.Text = "Enable/Disable";
            this.bkEnable.UseVisualStyleBackColor = true;
            this.bkEnable.Click += new System.EventHandler(this.bkEnable_Click);
            // 
            // bkIPSet
            // 
            this.bkIPSet.Location = new System.Drawing.Point(117, 531);
            this.bkIPSet.Name = "bkIPSet";
            this.bkIPSet.Size = new System.Drawing.Size(75, 23);
            this.bkIPSet.TabIndex = 26;
            this.bkIPSet.Text = "IP Settings";
            this.bkIPSet.UseVisualStyleBackColor = true;
            this.bkIPSet.Click += new System.EventHandler(this.bkIPSet_Click);
            // 
            // bkProperties
            // 
            this.bkProperties.Location = new System.Drawing.Point(198, 531);
            this.bkProperties.Name = "bkProperties";
            this.bkProperties.Size = new System.Drawing.Size(113, 23);
            this.bkProperties.TabIndex = 27;
            this.bkProperties.Text = "Adapter Properties";
            this.bkProperties.UseVisualStyleBackColor = true;
            this.bkProperties.Click += new System.EventHandler(this.bkProperties_Click);
            // 
            // bkMACSet
            // 
            this.bkMACSet.Location = new System.Drawing.Point(317, 531);
            this.bkMACSet.Name = "bkMACSet";
            this.bkMACSet.Size = new System.Drawing.Size(122, 23);
            this.bkMACSet.TabIndex = 28;
            this.bkMACSet.Text = "MAC Address Settings";
            this.bkMACSet.UseVisualStyleBackColor = true;
            this.bkMACSet.Click += new System.EventHandler(this.bkMACSet_Click);
            // 
            // bkFirewall
            // 
            this.bkFirewall.Location = new System.Drawing.Point(445, 531);
            this.bkFirewall.Name = "bkFirewall";
            this.bkFirewall.Size = new System.Drawing.Size(103, 23);
            this.bkFirewall.TabIndex = 29;
            this.bkFirewall.Text = "Firewall Settings";
            this.bkFirewall.UseVisualStyleBackColor = true;
            this.bkFirewall.Click += new System.EventHandler(this.bkFirewall_Click);
            // 
            // bkPing
            // 
            this.bkPing.Location = new System.Drawing.Point(554, 531);
            this.bkPing.Name = "bkPing";
            this.bkPing.Size = new System.Drawing.Size(75, 23);
            this.bkPing.TabIndex = 30;
            this.bkPing.Text = "Ping Tool";
            this.bkPing.UseVisualStyleBackColor = true;
            this.bkPing.Click += new System.EventHandler(this.bkPing_Click);
            // 
            // bkClose
            // 
            this.bkClose.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.bkClose.Location = new System.Drawing.Point(726, 531);
            this.bkClose.Name = "bkClose";
            this.bkClose.Size = new System.Drawing.Size(75, 23);
            this.bkClose.TabIndex = 31;
            this.bkClose.Text = "Close";
            this.bkClose.UseVisualStyleBackColor = true;
            this.bkClose.Click += new System.EventHandler(this.bkClose_Click);
            // 
            // menuStrip1
            // 
            this.menuStrip1.BackColor = System.Drawing.SystemColors.ControlLight;
            this.menuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.fileToolStripMenuItem,
            this.helpToolStripMenuItem});
            this.menuStrip1.Location = new System.Drawing.Point(0, 0);
            this.menuStrip1.Name = "menuStrip1";
            this.menuStrip1.Size = new System.Drawing.Size(808, 24);
            this.menuStrip1.TabIndex = 32;
            this.menuStrip1.Text = "menuStrip1";
            // 
            // fileToolStripMenuItem
            // 
            this.fileToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.enableLogToolStripMenuItem,
            this.disableLogToolStripMenuItem,
            this.toolStripSeparator1,
            this.refreshToolStripMenuItem,
            this.toolStripSeparator2,
            this.exitToolStripMenuItem});
            this.fileToolStripMenuItem.Name = "fileToolStripMenuItem";
            this.fileToolStripMenuItem.Size = new System.Drawing.Size(35, 20);
            this.fileToolStripMenuItem.Text = "File";
            // 
            // enableLogToolStripMenuItem
            // 
            this.enableLogToolStripMenuItem.Name = "enableLogToolStripMenuItem";
            this.enableLogToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.enableLogToolStripMenuItem.Text = "Enable Log";
            this.enableLogToolStripMenuItem.Click += new System.EventHandler(this.enableLogToolStripMenuItem_Click);
            // 
            // disableLogToolStripMenuItem
            // 
            this.disableLogToolStripMenuItem.Name = "disableLogToolStripMenuItem";
            this.disableLogToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.disableLogToolStripMenuItem.Text = "Disable Log";
            this.disableLogToolStripMenuItem.Click += new System.EventHandler(this.disableLogToolStripMenuItem_Click);
            // 
            // toolStripSeparator1
            // 
            this.toolStripSeparator1.Name = "toolStripSeparator1";
            this.toolStripSeparator1.Size = new System.Drawing.Size(136, 6);
            // 
            // refreshToolStripMenuItem
            // 
            this.refreshToolStripMenuItem.Name = "refreshToolStripMenuItem";
            this.refreshToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.refreshToolStripMenuItem.Text = "Refresh";
            this.refreshToolStripMenuItem.Click += new System.EventHandler(this.refreshToolStripMenuItem_Click);
            // 
            // toolStripSeparator2
            // 
            this.toolStripSeparator2.Name = "toolStripSeparator2";
            this.toolStripSeparator2.Size = new System.Drawing.Size(136, 6);
            // 
            // exitToolStripMenuItem
            // 
            this.exitToolStripMenuItem.Name = "exitToolStripMenuItem";
            this.exitToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.exitToolStripMenuItem.Text = "Exit";
            this.exitToolStripMenuItem.Click += new System.EventHandler(this.exitToolStripMenuItem_Click);
            // 
            // helpToolStripMenuItem
            // 
            this.helpToolStripMenuItem.DropDownItems.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.homepageToolStripMenuItem});
            this.helpToolStripMenuItem.Name = "helpToolStripMenuItem";
            this.helpToolStripMenuItem.Size = new System.Drawing.Size(40, 20);
            this.helpToolStripMenuItem.Text = "Help";
            // 
            // homepageToolStripMenuItem
            // 
            this.homepageToolStripMenuItem.Name = "homepageToolStripMenuItem";
            this.homepageToolStripMenuItem.Size = new System.Drawing.Size(139, 22);
            this.homepageToolStripMenuItem.Text = "Home Page";
            this.homepageToolStripMenuItem.Click += new System.EventHandler(this.homepageToolStripMenuItem_Click);
            // 
            // lv
            // 
            this.lv.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.lvName,
            this.lvState,
            this.lvIP,
            this.lvMask,
            this.lvGateway,
            this.lvDHCP});
            this.lv.FullRowSelect = true;
            this.lv.HideSelection = false;
            this.lv.Location = new System.Drawing.Point(12, 67);
            this.lv.MultiSelect = false;
            this.lv.Name = "lv";
            this.lv.Size = new System.Drawing.Size(708, 240);
            this.lv.TabIndex = 33;
            this.lv.UseCompatibleStateImageBehavior = false;
            this.lv.View = System.Windows.Forms.View.Details;
            this.lv.SelectedIndexChanged += new System.EventHandler(this.lv_SelectedIndexChanged);
            // 
            // lvName
            // 
            this.lvName.Text = "Name";
            this.lvName.Width = 280;
            // 
            // lvState
            // 
            this.lvState.Text = "State";
            this.lvState.Width = 70;
            // 
            // lvIP
            // 
            this.lvIP.Text = "IP";
            this.lvIP.Width = 100;
            // 
            // lvMask
            // 
            this.lvMask.Text = "Mask";
            this.lvMask.Width = 100;
            // 
            // lvGateway
            // 
            this.lvGateway.Text = "Gateway";
            this.lvGateway.Width = 100;
            // 
            // lvDHCP
            // 
            this.lvDHCP.Text = "DHCP";
            // 
            // label13
            // 
            this.label13.AutoSize = true;
            this.label13.Location = new System.Drawing.Point(15, 422);
            this.label13.Name = "label13";
            this.label13.Size = new System.Drawing.Size(74, 13);
            this.label13.TabIndex = 17;
            this.label13.Text = "MAC Address:";
            // 
            // lbMAC
            // 
            this.lbMAC.AutoSize = true;
            this.lbMAC.Location = new System.Drawing.Point(99, 422);
            this.lbMAC.Name = "lbMAC";
            this.lbMAC.Size = new System.Drawing.Size(16, 13);
            this.lbMAC.TabIndex = 18;
            this.lbMAC.Text = "---";
            // 
            // fmMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ButtonFace;
            this.ClientSize = new System.Drawing.Size(808, 566);
            this.Controls.Add(this.lv);
            this.Controls.Add(this.bkClose);
            this.Controls.Add(this.bkPing);
            this.Controls.Add(this.bkFirewall);
            this.Controls.Add(this.bkMACSet);
            this.Controls.Add(this.bkProperties);
            this.Controls.Add(this.bkIPSet);
            this.Controls.Add(this.bkEnable);
            this.Controls.Add(this.lbDNS);
            this.Controls.Add(this.label23);
            this.Controls.Add(this.lbAFir);
            this.Controls.Add(this.label25);
            this.Controls.Add(this.lbEn);
            this.Controls.Add(this.label11);
            this.Controls.Add(this.lbMAC);
            this.Controls.Add(this.label13);
            this.Controls.Add(this.lbDHCP);
            this.Controls.Add(this.label12);
            this.Controls.Add(this.lbGateway);
            this.Controls.Add(this.label17);
            this.Controls.Add(this.lbMask);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.lbIP);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.lbGUID);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.lbName);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.lbVer);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.bkRefresh);
            this.Controls.Add(this.menuStrip1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MainMenuStrip = this.menuStrip1;
            this.MaximizeBox = false;
            this.Name = "fmMain";
            this.Text = "N-Manager C# Sample";
            this.Load += new System.EventHandler(this.fmMain_Load);
            this.menuStrip1.ResumeLayout(false);
            this.menuStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Button bkRefresh;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label lbVer;
        private System.Windows.Forms.Label lbName;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label lbGUID;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label lbMask;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label lbIP;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label lbEn;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.Label lbDHCP;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label lbGateway;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.Label lbDNS;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Label lbAFir;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.Button bkEnable;
        private System.Windows.Forms.Button bkIPSet;
        private System.Windows.Forms.Button bkProperties;
        private System.Windows.Forms.Button bkMACSet;
        private System.Windows.Forms.Button bkFirewall;
        private System.Windows.Forms.Button bkPing;
        private System.Windows.Forms.Button bkClose;
        private System.Windows.Forms.MenuStrip menuStrip1;
        private System.Windows.Forms.ToolStripMenuItem fileToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem helpToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem enableLogToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem disableLogToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem refreshToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem exitToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem homepageToolStripMenuItem;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
        private System.Windows.Forms.ToolStripSeparator toolStripSeparator2;
        private System.Windows.Forms.ListView lv;
        private System.Windows.Forms.ColumnHeader lvName;
        private System.Windows.Forms.ColumnHeader lvState;
        private System.Windows.Forms.ColumnHeader lvIP;
        private System.Windows.Forms.ColumnHeader lvMask;
        private System.Windows.Forms.ColumnHeader lvGateway;
        private System.Windows.Forms.ColumnHeader lvDHCP;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label lbMAC;
    }
}
