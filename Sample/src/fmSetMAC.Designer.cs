namespace Sample
{
    partial class fmSetMAC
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
            this.label9 = new System.Windows.Forms.Label();
            this.edMAC = new System.Windows.Forms.TextBox();
            this.bkSet1 = new System.Windows.Forms.Button();
            this.label7 = new System.Windows.Forms.Label();
            this.lbDefMAC = new System.Windows.Forms.Label();
            this.bkSet2 = new System.Windows.Forms.Button();
            this.bkClose = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(11, 14);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(74, 13);
            this.label9.TabIndex = 0;
            this.label9.Text = "MAC Address:";
            // 
            // edMAC
            // 
            this.edMAC.Location = new System.Drawing.Point(102, 11);
            this.edMAC.Name = "edMAC";
            this.edMAC.Size = new System.Drawing.Size(233, 20);
            this.edMAC.TabIndex = 1;
            // 
            // bkSet1
            // 
            this.bkSet1.Location = new System.Drawing.Point(346, 9);
            this.bkSet1.Name = "bkSet1";
            this.bkSet1.Size = new System.Drawing.Size(75, 23);
            this.bkSet1.TabIndex = 2;
            this.bkSet1.Text = "Set";
            this.bkSet1.UseVisualStyleBackColor = true;
            this.bkSet1.Click += new System.EventHandler(this.bkSet1_Click);
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(11, 45);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(68, 13);
            this.label7.TabIndex = 3;
            this.label7.Text = "Default MAC:";
            // 
            // lbDefMAC
            // 
            this.lbDefMAC.AutoSize = true;
            this.lbDefMAC.Location = new System.Drawing.Point(99, 45);
            this.lbDefMAC.Name = "lbDefMAC";
            this.lbDefMAC.Size = new System.Drawing.Size(16, 13);
            this.lbDefMAC.TabIndex = 4;
            this.lbDefMAC.Text = "---";
            // 
            // bkSet2
            // 
            this.bkSet2.Location = new System.Drawing.Point(346, 40);
            this.bkSet2.Name = "bkSet2";
            this.bkSet2.Size = new System.Drawing.Size(75, 23);
            this.bkSet2.TabIndex = 5;
            this.bkSet2.Text = "Restore";
            this.bkSet2.UseVisualStyleBackColor = true;
            this.bkSet2.Click += new System.EventHandler(this.bkSet2_Click);
            // 
            // bkClose
            // 
            this.bkClose.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.bkClose.Location = new System.Drawing.Point(167, 80);
            this.bkClose.Name = "bkClose";
            this.bkClose.Size = new System.Drawing.Size(75, 23);
            this.bkClose.TabIndex = 6;
            this.bkClose.Text = "Close";
            this.bkClose.UseVisualStyleBackColor = true;
            this.bkClose.Click += new System.EventHandler(this.bkClose_Click);
            // 
            // fmSetMAC
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(432, 115);
            this.Controls.Add(this.bkClose);
            this.Controls.Add(this.bkSet2);
            this.Controls.Add(this.lbDefMAC);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.bkSet1);
            this.Controls.Add(this.edMAC);
            this.Controls.Add(this.label9);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.Name = "fmSetMAC";
            this.Text = "fmSetMAC";
            this.Load += new System.EventHandler(this.fmSetMAC_Load);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.TextBox edMAC;
        private System.Windows.Forms.Button bkSet1;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.Label lbDefMAC;
        private System.Windows.Forms.Button bkSet2;
        private System.Windows.Forms.Button bkClose;
    }
}
