namespace easyTradeTool
{
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    [DesignerGenerated]
    public partial class myMainView : Form
    {
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && (this.components != null))
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager manager = new ComponentResourceManager(typeof(myMainView));
            this.StatusStrip = new StatusStrip();
            this.NomeProduto = new ToolStripStatusLabel();
            this.Autor = new ToolStripStatusLabel();
            this.ToolTip = new ToolTip(this.components);
            this.ToolStrip1 = new ToolStrip();
            this.ToolStripButton_Chart = new ToolStripButton();
            this.ToolStripButton_Download = new ToolStripButton();
            this.ToolStripButton_Browser = new ToolStripButton();
            this.ToolStripButton_OpenListCod = new ToolStripButton();
            this.ToolStripButton_Custom = new ToolStripButton();
            this.ToolStripButton_History = new ToolStripButton();
            this.ToolStripButton_Config = new ToolStripButton();
            this.ToolStripButton_Help = new ToolStripButton();
            this.ToolStripButton_Close = new ToolStripButton();
            this.BtDonate = new Button();
            this.StatusStrip.SuspendLayout();
            this.ToolStrip1.SuspendLayout();
            base.SuspendLayout();
            this.StatusStrip.Items.AddRange(new ToolStripItem[] { this.NomeProduto, this.Autor });
            this.StatusStrip.Location = new Point(0, 0x1ed);
            this.StatusStrip.Name = "StatusStrip";
            this.StatusStrip.Size = new Size(0x342, 0x16);
            this.StatusStrip.TabIndex = 7;
            this.StatusStrip.Text = "StatusStrip";
            this.NomeProduto.Name = "NomeProduto";
            this.NomeProduto.Size = new Size(0x4e, 0x11);
            this.NomeProduto.Text = "easyTradeTool";
            this.Autor.Name = "Autor";
            this.Autor.Size = new Size(0xcd, 0x11);
            this.Autor.Text = "developed by Alex Example - 2009-2010";
            this.ToolStrip1.AutoSize = false;
            this.ToolStrip1.Items.AddRange(new ToolStripItem[] { this.ToolStripButton_Chart, this.ToolStripButton_Download, this.ToolStripButton_Browser, this.ToolStripButton_OpenListCod, this.ToolStripButton_Custom, this.ToolStripButton_History, this.ToolStripButton_Config, this.ToolStripButton_Help, this.ToolStripButton_Close });
            this.ToolStrip1.Location = new Point(0, 0);
            this.ToolStrip1.Name = "ToolStrip1";
            this.ToolStrip1.Size = new Size(0x342, 0x2c);
            this.ToolStrip1.TabIndex = 0x2f;
            this.ToolStrip1.Text = "ToolStrip1";
            this.ToolStripButton_Chart.AutoSize = false;
            this.ToolStripButton_Chart.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_Chart.Image = (Image) manager.GetObject("ToolStripButton_Chart.Image");
            this.ToolStripButton_Chart.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_Chart.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_Chart.Name = "ToolStripButton_Chart";
            this.ToolStripButton_Chart.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_Chart.Text = "Chart Window";
            this.ToolStripButton_Download.AutoSize = false;
            this.ToolStripButton_Download.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_Download.Image = (Image) manager.GetObject("ToolStripButton_Download.Image");
            this.ToolStripButton_Download.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_Download.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_Download.Name = "ToolStripButton_Download";
            this.ToolStripButton_Download.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_Download.Text = "Data Download";
            this.ToolStripButton_Browser.AutoSize = false;
            this.ToolStripButton_Browser.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_Browser.Image = (Image) manager.GetObject("ToolStripButton_Browser.Image");
            this.ToolStripButton_Browser.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_Browser.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_Browser.Name = "ToolStripButton_Browser";
            this.ToolStripButton_Browser.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_Browser.Text = "ToolStripButton4";
            this.ToolStripButton_Browser.ToolTipText = "myBrowser";
            this.ToolStripButton_OpenListCod.AutoSize = false;
            this.ToolStripButton_OpenListCod.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_OpenListCod.Image = (Image) manager.GetObject("ToolStripButton_OpenListCod.Image");
            this.ToolStripButton_OpenListCod.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_OpenListCod.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_OpenListCod.Name = "ToolStripButton_OpenListCod";
            this.ToolStripButton_OpenListCod.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_OpenListCod.Text = "Open File List";
            this.ToolStripButton_OpenListCod.ToolTipText = "Open File List";
            this.ToolStripButton_Custom.AutoSize = false;
            this.ToolStripButton_Custom.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_Custom.Image = (Image) manager.GetObject("ToolStripButton_Custom.Image");
            this.ToolStripButton_Custom.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_Custom.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_Custom.Name = "ToolStripButton_Custom";
            this.ToolStripButton_Custom.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_Custom.Text = "ToolStripButton5";
            this.ToolStripButton_Custom.ToolTipText = "Custom Data";
            this.ToolStripButton_History.AutoSize = false;
            this.ToolStripButton_History.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_History.Image = (Image) manager.GetObject("ToolStripButton_History.Image");
            this.ToolStripButton_History.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_History.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_History.Name = "ToolStripButton_History";
            this.ToolStripButton_History.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_History.Text = "Signal History";
            this.ToolStripButton_Config.AutoSize = false;
            this.ToolStripButton_Config.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_Config.Image = (Image) manager.GetObject("ToolStripButton_Config.Image");
            this.ToolStripButton_Config.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_Config.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_Config.Name = "ToolStripButton_Config";
            this.ToolStripButton_Config.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_Config.Text = "Configuration";
            this.ToolStripButton_Help.AutoSize = false;
            this.ToolStripButton_Help.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_Help.Image = (Image) manager.GetObject("ToolStripButton_Help.Image");
            this.ToolStripButton_Help.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_Help.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_Help.Name = "ToolStripButton_Help";
            this.ToolStripButton_Help.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_Help.Text = "Help";
            this.ToolStripButton_Close.AutoSize = false;
            this.ToolStripButton_Close.DisplayStyle = ToolStripItemDisplayStyle.Image;
            this.ToolStripButton_Close.Image = (Image) manager.GetObject("ToolStripButton_Close.Image");
            this.ToolStripButton_Close.ImageScaling = ToolStripItemImageScaling.None;
            this.ToolStripButton_Close.ImageTransparentColor = Color.Magenta;
            this.ToolStripButton_Close.Name = "ToolStripButton_Close";
            this.ToolStripButton_Close.Size = new Size(0x2c, 0x2c);
            this.ToolStripButton_Close.Text = "Close";
            this.BtDonate.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            this.BtDonate.BackgroundImage = (Image) manager.GetObject("BtDonate.BackgroundImage");
            this.BtDonate.Location = new Point(0x2fa, 6);
            this.BtDonate.Name = "BtDonate";
            this.BtDonate.Size = new Size(60, 0x22);
            this.BtDonate.TabIndex = 0x30;
            this.BtDonate.UseVisualStyleBackColor = true;
            base.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            base.ClientSize = new Size(0x342, 0x203);
            base.Controls.Add(this.BtDonate);
            base.Controls.Add(this.ToolStrip1);
            base.Controls.Add(this.StatusStrip);
            base.Icon = (Icon) manager.GetObject("$this.Icon");
            base.IsMdiContainer = true;
            base.Name = "myMainView";
            this.Text = "easyTradeTool";
            base.WindowState = FormWindowState.Maximized;
            this.StatusStrip.ResumeLayout(false);
            this.StatusStrip.PerformLayout();
            this.ToolStrip1.ResumeLayout(false);
            this.ToolStrip1.PerformLayout();
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        // Properties
        internal virtual ToolStripStatusLabel Autor
        {
            [DebuggerNonUserCode] get
            {
                return this._Autor;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                this._Autor = value;
            }
        }

        internal virtual Button BtDonate
        {
            [DebuggerNonUserCode] get
            {
                return this._BtDonate;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._BtDonate != null)
                {
                    this._BtDonate.Click -= new EventHandler(this.BtDonate_Click);
                }
                this._BtDonate = value;
                if (this._BtDonate != null)
                {
                    this._BtDonate.Click += new EventHandler(this.BtDonate_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_Browser
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_Browser;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_Browser != null)
                {
                    this._ToolStripButton_Browser.Click -= new EventHandler(this.ToolStripButton_Browser_Click);
                }
                this._ToolStripButton_Browser = value;
                if (this._ToolStripButton_Browser != null)
                {
                    this._ToolStripButton_Browser.Click += new EventHandler(this.ToolStripButton_Browser_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_Chart
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_Chart;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_Chart != null)
                {
                    this._ToolStripButton_Chart.Click -= new EventHandler(this.ToolStripButton_Chart_Click);
                }
                this._ToolStripButton_Chart = value;
                if (this._ToolStripButton_Chart != null)
                {
                    this._ToolStripButton_Chart.Click += new EventHandler(this.ToolStripButton_Chart_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_Close
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_Close;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_Close != null)
                {
                    this._ToolStripButton_Close.Click -= new EventHandler(this.ToolStripButton_Close_Click);
                }
                this._ToolStripButton_Close = value;
                if (this._ToolStripButton_Close != null)
                {
                    this._ToolStripButton_Close.Click += new EventHandler(this.ToolStripButton_Close_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_Config
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_Config;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_Config != null)
                {
                    this._ToolStripButton_Config.Click -= new EventHandler(this.ToolStripButton_Config_Click);
                }
                this._ToolStripButton_Config = value;
                if (this._ToolStripButton_Config != null)
                {
                    this._ToolStripButton_Config.Click += new EventHandler(this.ToolStripButton_Config_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_Custom
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_Custom;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_Custom != null)
                {
                    this._ToolStripButton_Custom.Click -= new EventHandler(this.ToolStripButton_Custom_Click);
                }
                this._ToolStripButton_Custom = value;
                if (this._ToolStripButton_Custom != null)
                {
                    this._ToolStripButton_Custom.Click += new EventHandler(this.ToolStripButton_Custom_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_Download
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_Download;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_Download != null)
                {
                    this._ToolStripButton_Download.Click -= new EventHandler(this.ToolStripButton_Download_Click);
                }
                this._ToolStripButton_Download = value;
                if (this._ToolStripButton_Download != null)
                {
                    this._ToolStripButton_Download.Click += new EventHandler(this.ToolStripButton_Download_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_Help
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_Help;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_Help != null)
                {
                    this._ToolStripButton_Help.Click -= new EventHandler(this.ToolStripButton_Help_Click);
                }
                this._ToolStripButton_Help = value;
                if (this._ToolStripButton_Help != null)
                {
                    this._ToolStripButton_Help.Click += new EventHandler(this.ToolStripButton_Help_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_History
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_History;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_History != null)
                {
                    this._ToolStripButton_History.Click -= new EventHandler(this.ToolStripButton_History_Click);
                }
                this._ToolStripButton_History = value;
                if (this._ToolStripButton_History != null)
                {
                    this._ToolStripButton_History.Click += new EventHandler(this.ToolStripButton_History_Click);
                }
            }
        }

        internal virtual ToolStripButton ToolStripButton_OpenListCod
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStripButton_OpenListCod;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                if (this._ToolStripButton_OpenListCod != null)
                {
                    this._ToolStripButton_OpenListCod.Click -= new EventHandler(this.ToolStripButton_OpenListCod_Click);
                }
                this._ToolStripButton_OpenListCod = value;
                if (this._ToolStripButton_OpenListCod != null)
                {
                    this._ToolStripButton_OpenListCod.Click += new EventHandler(this.ToolStripButton_OpenListCod_Click);
                }
            }
        }

        internal virtual ToolStripStatusLabel NomeProduto
        {
            [DebuggerNonUserCode] get
            {
                return this._NomeProduto;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                this._NomeProduto = value;
            }
        }

        internal virtual StatusStrip StatusStrip
        {
            [DebuggerNonUserCode] get
            {
                return this._StatusStrip;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                this._StatusStrip = value;
            }
        }

        internal virtual ToolStrip ToolStrip1
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolStrip1;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                this._ToolStrip1 = value;
            }
        }

        internal virtual ToolTip ToolTip
        {
            [DebuggerNonUserCode] get
            {
                return this._ToolTip;
            }
            [MethodImpl(MethodImplOptions.Synchronized), DebuggerNonUserCode] set
            {
                this._ToolTip = value;
            }
        }
    }
}
