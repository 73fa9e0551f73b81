namespace Sample
{
    partial class fmFirewall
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
            this.cbAFir = new System.Windows.Forms.CheckBox();
            this.bkSet1 = new System.Windows.Forms.Button();
            this.cbWFir = new System.Windows.Forms.CheckBox();
            this.cbExc = new System.Windows.Forms.CheckBox();
            this.cbNotif = new System.Windows.Forms.CheckBox();
            this.bkSet2 = new System.Windows.Forms.Button();
            this.bkClose = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // cbAFir
            // 
            this.cbAFir.AutoSize = true;
            this.cbAFir.Location = new System.Drawing.Point(12, 14);
            this.cbAFir.Name = "cbAFir";
            this.cbAFir.Size = new System.Drawing.Size(135, 17);
            this.cbAFir.TabIndex = 0;
            this.cbAFir.Text = "Enable adapter firewall";
            this.cbAFir.UseVisualStyleBackColor = true;
            // 
            // bkSet1
            // 
            this.bkSet1.Location = new System.Drawing.Point(346, 10);
            this.bkSet1.Name = "bkSet1";
            this.bkSet1.Size = new System.Drawing.Size(75, 23);
            this.bkSet1.TabIndex = 1;
            this.bkSet1.Text = "Set";
            this.bkSet1.UseVisualStyleBackColor = true;
            this.bkSet1.Click += new System.EventHandler(this.bkSet1_Click);
            // 
            // cbWFir
            // 
            this.cbWFir.AutoSize = true;
            this.cbWFir.Location = new System.Drawing.Point(12, 50);
            this.cbWFir.Name = "cbWFir";
            this.cbWFir.Size = new System.Drawing.Size(144, 17);
            this.cbWFir.TabIndex = 2;
            this.cbWFir.Text = "Enable Windows firewall";
            this.cbWFir.UseVisualStyleBackColor = true;
            // 
            // cbExc
            // 
            this.cbExc.AutoSize = true;
            this.cbExc.Location = new System.Drawing.Point(30, 73);
            this.cbExc.Name = "cbExc";
            this.cbExc.Size = new System.Drawing.Size(139, 17);
            this.cbExc.TabIndex = 3;
            this.cbExc.Text = "Exceptions not allowed";
            this.cbExc.UseVisualStyleBackColor = true;
            // 
            // cbNotif
            // 
            this.cbNotif.AutoSize = true;
            this.cbNotif.Location = new System.Drawing.Point(30, 96);
            this.cbNotif.Name = "cbNotif";
            this.cbNotif.Size = new System.Drawing.Size(138, 17);
            this.cbNotif.TabIndex = 4;
            this.cbNotif.Text = "Notifications disabled";
            this.cbNotif.UseVisualStyleBackColor = true;
            // 
            // bkSet2
            // 
            this.bkSet2.Location = new System.Drawing.Point(346, 92);
            this.bkSet2.Name = "bkSet2";
            this.bkSet2.Size = new System.Drawing.Size(75, 23);
            this.bkSet2.TabIndex = 5;
            this.bkSet2.Text = "Set";
            this.bkSet2.UseVisualStyleBackColor = true;
            this.bkSet2.Click += new System.EventHandler(this.bkSet2_Click);
            // 
            // bkClose
            // 
            this.bkClose.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.bkClose.Location = new System.Drawing.Point(167, 130);
            this.bkClose.Name = "bkClose";
            this.bkClose.Size = new System.Drawing.Size(75, 23);
            this.bkClose.TabIndex = 6;
            this.bkClose.Text = "Close";
            this.bkClose.UseVisualStyleBackColor = true;
            this.bkClose.Click += new System.EventHandler(this.bkClose_Click);
            // 
            // fmFirewall
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(432, 165);
            this.Controls.Add(this.bkClose);
            this.Controls.Add(this.bkSet2);
            this.Controls.Add(this.cbNotif);
            this.Controls.Add(this.cbExc);
            this.Controls.Add(this.cbWFir);
            this.Controls.Add(this.bkSet1);
            this.Controls.Add(this.cbAFir);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "fmFirewall";
            this.Text = "fmFirewall";
            this.Load += new System.EventHandler(this.fmFirewall_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.CheckBox cbAFir;
        private System.Windows.Forms.Button bkSet1;
        private System.Windows.Forms.CheckBox cbWFir;
        private System.Windows.Forms.CheckBox cbExc;
        private System.Windows.Forms.CheckBox cbNotif;
        private System.Windows.Forms.Button bkSet2;
        private System.Windows.Forms.Button bkClose;
    }
}
