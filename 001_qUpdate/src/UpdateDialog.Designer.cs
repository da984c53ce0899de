namespace qUpdate
{
    partial class UpdateDialog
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
            this.titleLabel = new System.Windows.Forms.Label();
            this.versionLabel = new System.Windows.Forms.Label();
            this.sizeLabel = new System.Windows.Forms.Label();
            this.changesLabel = new System.Windows.Forms.Label();
            this.changesTextBox = new System.Windows.Forms.TextBox();
            this.statusLabel = new System.Windows.Forms.Label();
            this.installButton = new System.Windows.Forms.Button();
            this.skipButton = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // titleLabel
            // 
            this.titleLabel.AutoSize = true;
            this.titleLabel.Location = new System.Drawing.Point(12, 12);
            this.titleLabel.Name = "titleLabel";
            this.titleLabel.Size = new System.Drawing.Size(210, 13);
            this.titleLabel.TabIndex = 0;
            this.titleLabel.Text = "Eine neue Version des Programms ist verfügbar.";
            // 
            // versionLabel
            // 
            this.versionLabel.AutoSize = true;
            this.versionLabel.Location = new System.Drawing.Point(12, 36);
            this.versionLabel.Name = "versionLabel";
            this.versionLabel.Size = new System.Drawing.Size(75, 13);
            this.versionLabel.TabIndex = 1;
            this.versionLabel.Text = "Neue Version:";
            // 
            // sizeLabel
            // 
            this.sizeLabel.AutoSize = true;
            this.sizeLabel.Location = new System.Drawing.Point(12, 56);
            this.sizeLabel.Name = "sizeLabel";
            this.sizeLabel.Size = new System.Drawing.Size(105, 13);
            this.sizeLabel.TabIndex = 2;
            this.sizeLabel.Text = "Größe des Updates:";
            // 
            // changesLabel
            // 
            this.changesLabel.AutoSize = true;
            this.changesLabel.Location = new System.Drawing.Point(12, 80);
            this.changesLabel.Name = "changesLabel";
            this.changesLabel.Size = new System.Drawing.Size(70, 13);
            this.changesLabel.TabIndex = 3;
            this.changesLabel.Text = "Änderungen:";
            // 
            // changesTextBox
            // 
            this.changesTextBox.Location = new System.Drawing.Point(15, 96);
            this.changesTextBox.Multiline = true;
            this.changesTextBox.Name = "changesTextBox";
            this.changesTextBox.ReadOnly = true;
            this.changesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.changesTextBox.Size = new System.Drawing.Size(357, 120);
            this.changesTextBox.TabIndex = 4;
            this.changesTextBox.TabStop = false;
            // 
            // statusLabel
            // 
            this.statusLabel.Location = new System.Drawing.Point(12, 222);
            this.statusLabel.Name = "statusLabel";
            this.statusLabel.Size = new System.Drawing.Size(360, 30);
            this.statusLabel.TabIndex = 5;
            // 
            // installButton
            // 
            this.installButton.Location = new System.Drawing.Point(191, 258);
            this.installButton.Name = "installButton";
            this.installButton.Size = new System.Drawing.Size(90, 23);
            this.installButton.TabIndex = 6;
            this.installButton.Text = "Installieren";
            this.installButton.UseVisualStyleBackColor = true;
            this.installButton.Click += new System.EventHandler(this.installButton_Click);
            // 
            // skipButton
            // 
            this.skipButton.Location = new System.Drawing.Point(287, 258);
            this.skipButton.Name = "skipButton";
            this.skipButton.Size = new System.Drawing.Size(85, 23);
            this.skipButton.TabIndex = 7;
            this.skipButton.Text = "Überspringen";
            this.skipButton.UseVisualStyleBackColor = true;
            this.skipButton.Click += new System.EventHandler(this.skipButton_Click);
            // 
            // UpdateDialog
            // 
            this.AcceptButton = this.installButton;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.skipButton;
            this.ClientSize = new System.Drawing.Size(384, 293);
            this.Controls.Add(this.skipButton);
            this.Controls.Add(this.installButton);
            this.Controls.Add(this.statusLabel);
            this.Controls.Add(this.changesTextBox);
            this.Controls.Add(this.changesLabel);
            this.Controls.Add(this.sizeLabel);
            this.Controls.Add(this.versionLabel);
            this.Controls.Add(this.titleLabel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "UpdateDialog";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Update verfügbar";
            this.Load += new System.EventHandler(this.UpdateDialog_Load);
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.UpdateDialog_FormClosed);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.Label titleLabel;
        private System.Windows.Forms.Label versionLabel;
        private System.Windows.Forms.Label sizeLabel;
        private System.Windows.Forms.Label changesLabel;
        private System.Windows.Forms.TextBox changesTextBox;
        private System.Windows.Forms.Label statusLabel;
        private System.Windows.Forms.Button installButton;
        private System.Windows.Forms.Button skipButton;
    }
}
