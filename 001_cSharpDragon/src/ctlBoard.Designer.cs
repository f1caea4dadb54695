namespace cSharpDragon
{
    partial class ctlBoard
    {
        /// <summary> 
        /// Erforderliche Designervariable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary> 
        /// Verwendete Ressourcen bereinigen.
        /// </summary>
        /// <param name="disposing">True, wenn verwaltete Ressourcen gelöscht werden sollen; andernfalls False.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Vom Komponenten-Designer generierter Code

        /// <summary> 
        /// Erforderliche Methode für die Designerunterstützung. 
        /// Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.picBlackManMoving = new System.Windows.Forms.PictureBox();
            this.picBlackManNormal = new System.Windows.Forms.PictureBox();
            this.picWhiteManMoving = new System.Windows.Forms.PictureBox();
            this.picWhiteManNormal = new System.Windows.Forms.PictureBox();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            ((System.ComponentModel.ISupportInitialize)(this.picBlackManMoving)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picBlackManNormal)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picWhiteManMoving)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picWhiteManNormal)).BeginInit();
            this.SuspendLayout();
            // 
            // picBlackManMoving
            // 
            this.picBlackManMoving.Image = global::cSharpDragon.Properties.Resources.black_93x93_in_110x110__sh16;
            this.picBlackManMoving.Location = new System.Drawing.Point(129, 124);
            this.picBlackManMoving.Name = "picBlackManMoving";
            this.picBlackManMoving.Size = new System.Drawing.Size(106, 118);
            this.picBlackManMoving.TabIndex = 3;
            this.picBlackManMoving.TabStop = false;
            this.picBlackManMoving.Visible = false;
            this.picBlackManMoving.Click += new System.EventHandler(this.pictureBox1_Click);
            // 
            // picBlackManNormal
            // 
            this.picBlackManNormal.Image = global::cSharpDragon.Properties.Resources.black_93x93_in_110x110__sh8;
            this.picBlackManNormal.Location = new System.Drawing.Point(3, 124);
            this.picBlackManNormal.Name = "picBlackManNormal";
            this.picBlackManNormal.Size = new System.Drawing.Size(106, 118);
            this.picBlackManNormal.TabIndex = 2;
            this.picBlackManNormal.TabStop = false;
            this.picBlackManNormal.Visible = false;
            // 
            // picWhiteManMoving
            // 
            this.picWhiteManMoving.Image = global::cSharpDragon.Properties.Resources.white_93x93_in_110x110__sh16;
            this.picWhiteManMoving.Location = new System.Drawing.Point(129, 3);
            this.picWhiteManMoving.Name = "picWhiteManMoving";
            this.picWhiteManMoving.Size = new System.Drawing.Size(110, 115);
            this.picWhiteManMoving.TabIndex = 1;
            this.picWhiteManMoving.TabStop = false;
            this.picWhiteManMoving.Visible = false;
            // 
            // picWhiteManNormal
            // 
            this.picWhiteManNormal.Image = global::cSharpDragon.Properties.Resources.white_93x93_in_110x110__sh8;
            this.picWhiteManNormal.Location = new System.Drawing.Point(0, 0);
            this.picWhiteManNormal.Name = "picWhiteManNormal";
            this.picWhiteManNormal.Size = new System.Drawing.Size(106, 118);
            this.picWhiteManNormal.TabIndex = 0;
            this.picWhiteManNormal.TabStop = false;
            this.picWhiteManNormal.Visible = false;
            // 
            // timer1
            // 
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // ctlBoard
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.DarkKhaki;
            this.Controls.Add(this.picBlackManMoving);
            this.Controls.Add(this.picBlackManNormal);
            this.Controls.Add(this.picWhiteManMoving);
            this.Controls.Add(this.picWhiteManNormal);
            this.DoubleBuffered = true;
            this.Name = "ctlBoard";
            this.Size = new System.Drawing.Size(386, 349);
            this.Load += new System.EventHandler(this.ctlBoard_Load);
            this.Paint += new System.Windows.Forms.PaintEventHandler(this.Usercontrol_Paint);
            this.MouseClick += new System.Windows.Forms.MouseEventHandler(this.ctlBoard_MouseClick);
            this.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Usercontrol_MouseDown);
            this.MouseMove += new System.Windows.Forms.MouseEventHandler(this.Usercontrol_MouseMove);
            this.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Usercontrol_MouseUp);
            this.MouseWheel += new System.Windows.Forms.MouseEventHandler(this.Usercontrol_MouseWheel);
            this.Resize += new System.EventHandler(this.Usercontrol_Resize);
            ((System.ComponentModel.ISupportInitialize)(this.picBlackManMoving)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picBlackManNormal)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picWhiteManMoving)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picWhiteManNormal)).EndInit();
            this.ResumeLayout(false);

        }

        #endregion

        private System.Windows.Forms.PictureBox picWhiteManNormal;
        private System.Windows.Forms.PictureBox picWhiteManMoving;
        private System.Windows.Forms.PictureBox picBlackManNormal;
        private System.Windows.Forms.PictureBox picBlackManMoving;
        private System.Windows.Forms.Timer timer1;

    }
}
