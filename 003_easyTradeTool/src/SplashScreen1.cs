using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using VB = Microsoft.VisualBasic.CompilerServices;

namespace easyTradeTool
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public sealed class SplashScreen1 : Form
    {
        [DebuggerNonUserCode()]
        public SplashScreen1()
        {
            // Wiring Load here is enough, because Load fires only when the form is first shown,
            // after InitializeComponent has created the labels.
            Load += new EventHandler(SplashScreen1_Load);
            // Weak references let this shared list record each instance without keeping it alive;
            // the shown code only adds to it.
            __ENCList.Add(new WeakReference(this));
            InitializeComponent();
        }

        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // components stays null unless the designer assigns it, so the non-null test keeps
                // Dispose from failing.
                if (disposing && components is object)
                    components.Dispose();
            }
            finally
            {
                // Running in finally lets the base form release its window handle even if
                // disposing components throws.
                base.Dispose(disposing);
            }
        }
        // Required by the Windows Form Designer
        private IContainer components = null;

        // NOTE: The following procedure is required by the Windows Form Designer
        // It can be modified using the Windows Form Designer.  
        // Do not modify it using the code editor.
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Version = new Label();
            Copyright = new Label();
            ApplicationDescription = new Label();
            SuspendLayout();
            // 
            // Version
            // 
            Version.AutoSize = true;
            Version.BackColor = Color.Transparent;
            Version.Font = new Font("Arial", 10.0f, FontStyle.Bold, GraphicsUnit.Point, (byte)0);
            Version.ForeColor = Color.Black;
            Version.Location = new Point(282, 252);
            Version.Name = "Version";
            Version.Size = new Size(62, 16);
            Version.TabIndex = 1;
            Version.Text = "Version";
            // 
            // Copyright
            // 
            Copyright.AutoSize = true;
            Copyright.BackColor = Color.Transparent;
            Copyright.Font = new Font("Arial", 8.0f, FontStyle.Regular, GraphicsUnit.Point, (byte)0);
            Copyright.ForeColor = Color.Black;
            Copyright.Location = new Point(282, 280);
            Copyright.Name = "Copyright";
            Copyright.Size = new Size(53, 14);
            Copyright.TabIndex = 2;
            Copyright.Text = "Copyright";
            // 
            // ApplicationDescription
            // 
            ApplicationDescription.BackColor = Color.Transparent;
            ApplicationDescription.Font = new Font("Arial", 12.0f, FontStyle.Bold, GraphicsUnit.Point, (byte)0);
            ApplicationDescription.ForeColor = Color.Black;
            ApplicationDescription.Location = new Point(281, 122);
            ApplicationDescription.Name = "ApplicationDescription";
            ApplicationDescription.Size = new Size(226, 93);
            ApplicationDescription.TabIndex = 3;
            ApplicationDescription.Text = "Label1";
            // 
            // SplashScreen1
            // 
            AutoScaleDimensions = new SizeF(6.0f, 13.0f);
            AutoScaleMode = AutoScaleMode.Font;
            BackgroundImage = My.Resources.Resources.Splash_v21;
            BackgroundImageLayout = ImageLayout.Stretch;
            ClientSize = new Size(519, 303);
            ControlBox = false;
            Controls.Add(Version);
            Controls.Add(Copyright);
            Controls.Add(ApplicationDescription);
            FormBorderStyle = FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "SplashScreen1";
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterScreen;
            ResumeLayout(false);
            PerformLayout();
        }

        private Label _Version;

        internal Label Version
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Version;
            }

            // Synchronized makes the setter lock on the form instance while it swaps the label.
            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Version = value;
            }
        }

        private Label _Copyright;

        internal Label Copyright
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Copyright;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Copyright = value;
            }
        }

        private Label _ApplicationDescription;

        internal Label ApplicationDescription
        {
            [DebuggerNonUserCode()]
            get
            {
                return _ApplicationDescription;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ApplicationDescription = value;
            }
        }
        /// <summary>
        /// Static, so entries from every SplashScreen1 instance collect in one list.
        /// </summary>
        private static System.Collections.ArrayList __ENCList = new System.Collections.ArrayList();

        private void SplashScreen1_Load(object sender, EventArgs e)
        {
            // VB string comparison treats a null description as equal to "", so a null description
            // also takes the else branch.
            if (VB.Operators.CompareString(My.MyProject.Application.Info.Description, "", false) != 0)
            {
                ApplicationDescription.Text = My.MyProject.Application.Info.Description;
            }
            else
            {
                // Only the last extension is removed, so an assembly name such as "My.App" would
                // show as "My".
                ApplicationDescription.Text = System.IO.Path.GetFileNameWithoutExtension(My.MyProject.Application.Info.AssemblyName);
            }
            Version.Text = Version.Text + " " + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Major) + "." + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Minor) + "." + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Build) + "." + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Revision);
            Copyright.Text = My.MyProject.Application.Info.Copyright;
        }

        public void SplashInit()
        {
            if (VB.Operators.CompareString(My.MyProject.Application.Info.Description, "", false) != 0)
            {
                ApplicationDescription.Text = My.MyProject.Application.Info.Description;
            }
            else
            {
                ApplicationDescription.Text = System.IO.Path.GetFileNameWithoutExtension(My.MyProject.Application.Info.AssemblyName);
            }
            // Appends to the label's current text in the same way as the Load handler.
            Version.Text = Version.Text + " " + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Major) + "." + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Minor) + "." + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Build) + "." + VB.Conversions.ToString(My.MyProject.Application.Info.Version.Revision);
            Copyright.Text = My.MyProject.Application.Info.Copyright;
        }
    }
}
