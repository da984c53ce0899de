namespace TweakUtils {
  partial class frm_moreinfo {
    /// <summary>
    /// Required designer variable.
    /// </summary>
    private System.ComponentModel.IContainer components = null;

    /// <summary>
    /// Clean up any resources being used.
    /// </summary>
    /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    protected override void Dispose(bool disposing) {
      if (disposing && (components != null)) {
        components.Dispose();
      }
      base.Dispose(disposing);
    }

    #region Windows Form Designer generated code

    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent() {
      System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frm_moreinfo));
      this.label1 = new System.Windows.Forms.Label();
      this.pictureBox5 = new System.Windows.Forms.PictureBox();
      this.tile13 = new TweakUtils.Tile();
      this.tile12 = new TweakUtils.Tile();
      this.tile10 = new TweakUtils.Tile();
      this.tile9 = new TweakUtils.Tile();
      this.tile8 = new TweakUtils.Tile();
      this.tile7 = new TweakUtils.Tile();
      this.tile6 = new TweakUtils.Tile();
      this.tile5 = new TweakUtils.Tile();
      this.tile4 = new TweakUtils.Tile();
      this.tile3 = new TweakUtils.Tile();
      this.tile2 = new TweakUtils.Tile();
      this.tile1 = new TweakUtils.Tile();
      ((System.ComponentModel.ISupportInitialize)(this.pictureBox5)).BeginInit();
      this.SuspendLayout();
      // 
      // label1
      // 
      this.label1.AutoSize = true;
      this.label1.Font = new System.Drawing.Font("Segoe UI Light", 30F);
      this.label1.ForeColor = System.Drawing.Color.White;
      this.label1.Location = new System.Drawing.Point(76, 13);
      this.label1.Name = "label1";
      this.label1.Size = new System.Drawing.Size(312, 54);
      this.label1.TabIndex = 36;
      this.label1.Text = "More information";
      // 
      // pictureBox5
      // 
      this.pictureBox5.Cursor = System.Windows.Forms.Cursors.Hand;
      this.pictureBox5.Image = ((System.Drawing.Image)(resources.GetObject("pictureBox5.Image")));
      this.pictureBox5.Location = new System.Drawing.Point(26, 19);
      this.pictureBox5.Name = "pictureBox5";
      this.pictureBox5.Size = new System.Drawing.Size(44, 44);
      this.pictureBox5.TabIndex = 35;
      this.pictureBox5.TabStop = false;
      this.pictureBox5.Click += new System.EventHandler(this.pictureBox5_Click);
      // 
      // tile13
      // 
      this.tile13.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(219)))), ((int)(((byte)(85)))), ((int)(((byte)(45)))));
      this.tile13.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile13.ForeColor = System.Drawing.Color.White;
      this.tile13.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile13.Image")));
      this.tile13.Location = new System.Drawing.Point(404, 352);
      this.tile13.Name = "tile13";
      this.tile13.Size = new System.Drawing.Size(120, 120);
      this.tile13.SizeMode = TweakUtils.Tile.TileSize.Medium;
      this.tile13.TabIndex = 49;
      this.tile13.Text = "BIOS";
      this.tile13.Click += new System.EventHandler(this.tile13_Click);
      // 
      // tile12
      // 
      this.tile12.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(125)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
      this.tile12.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile12.ForeColor = System.Drawing.Color.White;
      this.tile12.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile12.Image")));
      this.tile12.Location = new System.Drawing.Point(26, 352);
      this.tile12.Name = "tile12";
      this.tile12.Size = new System.Drawing.Size(246, 120);
      this.tile12.SizeMode = TweakUtils.Tile.TileSize.Wide;
      this.tile12.TabIndex = 48;
      this.tile12.Text = "USB controller";
      this.tile12.Click += new System.EventHandler(this.tile12_Click);
      // 
      // tile10
      // 
      this.tile10.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(107)))), ((int)(((byte)(107)))), ((int)(((byte)(107)))));
      this.tile10.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile10.ForeColor = System.Drawing.Color.White;
      this.tile10.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile10.Image")));
      this.tile10.Location = new System.Drawing.Point(278, 226);
      this.tile10.Name = "tile10";
      this.tile10.Size = new System.Drawing.Size(246, 120);
      this.tile10.SizeMode = TweakUtils.Tile.TileSize.Wide;
      this.tile10.TabIndex = 46;
      this.tile10.Text = "Boot";
      this.tile10.Click += new System.EventHandler(this.tile10_Click);
      // 
      // tile9
      // 
      this.tile9.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(140)))), ((int)(((byte)(0)))));
      this.tile9.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile9.ForeColor = System.Drawing.Color.White;
      this.tile9.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile9.Image")));
      this.tile9.Location = new System.Drawing.Point(530, 352);
      this.tile9.Name = "tile9";
      this.tile9.Size = new System.Drawing.Size(246, 120);
      this.tile9.SizeMode = TweakUtils.Tile.TileSize.Wide;
      this.tile9.TabIndex = 45;
      this.tile9.Text = "Sound";
      this.tile9.Click += new System.EventHandler(this.tile9_Click);
      // 
      // tile8
      // 
      this.tile8.BackColor = System.Drawing.SystemColors.HotTrack;
      this.tile8.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile8.ForeColor = System.Drawing.Color.White;
      this.tile8.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile8.Image")));
      this.tile8.Location = new System.Drawing.Point(530, 226);
      this.tile8.Name = "tile8";
      this.tile8.Size = new System.Drawing.Size(246, 120);
      this.tile8.SizeMode = TweakUtils.Tile.TileSize.Wide;
      this.tile8.TabIndex = 44;
      this.tile8.Text = "Microsoft Office";
      this.tile8.Click += new System.EventHandler(this.tile8_Click);
      // 
      // tile7
      // 
      this.tile7.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(140)))), ((int)(((byte)(0)))));
      this.tile7.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile7.ForeColor = System.Drawing.Color.White;
      this.tile7.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile7.Image")));
      this.tile7.Location = new System.Drawing.Point(530, 100);
      this.tile7.Name = "tile7";
      this.tile7.Size = new System.Drawing.Size(246, 120);
      this.tile7.SizeMode = TweakUtils.Tile.TileSize.Wide;
      this.tile7.TabIndex = 43;
      this.tile7.Text = "Programs";
      this.tile7.Click += new System.EventHandler(this.tile7_Click);
      // 
      // tile6
      // 
      this.tile6.BackColor = System.Drawing.SystemColors.HotTrack;
      this.tile6.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile6.ForeColor = System.Drawing.Color.White;
      this.tile6.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile6.Image")));
      this.tile6.Location = new System.Drawing.Point(278, 352);
      this.tile6.Name = "tile6";
      this.tile6.Size = new System.Drawing.Size(120, 120);
      this.tile6.SizeMode = TweakUtils.Tile.TileSize.Medium;
      this.tile6.TabIndex = 42;
      this.tile6.Text = "Baseboard";
      this.tile6.Click += new System.EventHandler(this.tile6_Click);
      // 
      // tile5
      // 
      this.tile5.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(125)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
      this.tile5.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile5.ForeColor = System.Drawing.Color.White;
      this.tile5.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile5.Image")));
      this.tile5.Location = new System.Drawing.Point(404, 100);
      this.tile5.Name = "tile5";
      this.tile5.Size = new System.Drawing.Size(120, 120);
      this.tile5.SizeMode = TweakUtils.Tile.TileSize.Medium;
      this.tile5.TabIndex = 41;
      this.tile5.Text = "Printer";
      this.tile5.Click += new System.EventHandler(this.tile5_Click);
      // 
      // tile4
      // 
      this.tile4.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(186)))), ((int)(((byte)(29)))), ((int)(((byte)(71)))));
      this.tile4.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile4.ForeColor = System.Drawing.Color.White;
      this.tile4.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile4.Image")));
      this.tile4.Location = new System.Drawing.Point(278, 100);
      this.tile4.Name = "tile4";
      this.tile4.Size = new System.Drawing.Size(120, 120);
      this.tile4.SizeMode = TweakUtils.Tile.TileSize.Medium;
      this.tile4.TabIndex = 40;
      this.tile4.Text = "Drives";
      this.tile4.Click += new System.EventHandler(this.tile4_Click);
      // 
      // tile3
      // 
      this.tile3.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(140)))), ((int)(((byte)(0)))));
      this.tile3.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile3.ForeColor = System.Drawing.Color.White;
      this.tile3.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile3.Image")));
      this.tile3.Location = new System.Drawing.Point(152, 226);
      this.tile3.Name = "tile3";
      this.tile3.Size = new System.Drawing.Size(120, 120);
      this.tile3.SizeMode = TweakUtils.Tile.TileSize.Medium;
      this.tile3.TabIndex = 39;
      this.tile3.Text = "Power supply";
      this.tile3.Click += new System.EventHandler(this.tile3_Click);
      // 
      // tile2
      // 
      this.tile2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(107)))), ((int)(((byte)(107)))), ((int)(((byte)(107)))));
      this.tile2.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile2.ForeColor = System.Drawing.Color.White;
      this.tile2.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile2.Image")));
      this.tile2.Location = new System.Drawing.Point(26, 226);
      this.tile2.Name = "tile2";
      this.tile2.Size = new System.Drawing.Size(120, 120);
      this.tile2.SizeMode = TweakUtils.Tile.TileSize.Medium;
      this.tile2.TabIndex = 38;
      this.tile2.Text = "User";
      this.tile2.Click += new System.EventHandler(this.tile2_Click);
      // 
      // tile1
      // 
      this.tile1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(219)))), ((int)(((byte)(85)))), ((int)(((byte)(45)))));
      this.tile1.Cursor = System.Windows.Forms.Cursors.Default;
      this.tile1.ForeColor = System.Drawing.Color.White;
      this.tile1.Image = ((System.Drawing.Bitmap)(resources.GetObject("tile1.Image")));
      this.tile1.Location = new System.Drawing.Point(26, 100);
      this.tile1.Name = "tile1";
      this.tile1.Size = new System.Drawing.Size(246, 120);
      this.tile1.SizeMode = TweakUtils.Tile.TileSize.Wide;
      this.tile1.TabIndex = 37;
      this.tile1.Text = "Graphics";
      this.tile1.Click += new System.EventHandler(this.tile1_Click);
      // 
      // frm_moreinfo
      // 
      this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
      this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
      this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(9)))), ((int)(((byte)(26)))), ((int)(((byte)(70)))));
      this.ClientSize = new System.Drawing.Size(797, 493);
      this.Controls.Add(this.tile13);
      this.Controls.Add(this.tile12);
      this.Controls.Add(this.tile10);
      this.Controls.Add(this.tile9);
      this.Controls.Add(this.tile8);
      this.Controls.Add(this.tile7);
      this.Controls.Add(this.tile6);
      this.Controls.Add(this.tile5);
      this.Controls.Add(this.tile4);
      this.Controls.Add(this.tile3);
      this.Controls.Add(this.tile2);
      this.Controls.Add(this.tile1);
      this.Controls.Add(this.label1);
      this.Controls.Add(this.pictureBox5);
      this.DoubleBuffered = true;
      this.Font = new System.Drawing.Font("Segoe UI", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
      this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
      this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
      this.MaximizeBox = false;
      this.Name = "frm_moreinfo";
      this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
      this.Text = "More information";
      this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.frm_moreinfo_FormClosing);
      this.Load += new System.EventHandler(this.frm_moreinfo_Load);
      ((System.ComponentModel.ISupportInitialize)(this.pictureBox5)).EndInit();
      this.ResumeLayout(false);
      this.PerformLayout();

    }

    #endregion

    private System.Windows.Forms.PictureBox pictureBox5;
    private System.Windows.Forms.Label label1;
    private Tile tile1;
    private Tile tile2;
    private Tile tile3;
    private Tile tile4;
    private Tile tile5;
    private Tile tile6;
    private Tile tile7;
    private Tile tile8;
    private Tile tile9;
    private Tile tile10;
    private Tile tile12;
    private Tile tile13;
  }
}
