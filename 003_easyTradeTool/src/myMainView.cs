/*
 * Runs the program's main window as a maximized MDI container whose toolbar buttons open child
 * windows inside it. Each click handler is attached by the matching property setter when
 * InitializeComponent assigns the control. On load the window hides behind a splash screen, passes
 * the byte vector and passphrase fields to om52o520.init, has yw92y19 run w84w12, and then takes
 * one of three paths depending on the state of kv39k9. Any exception in that sequence closes the
 * window.
 */
namespace easyTradeTool
{
    using easyTradeTool.My;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using myBLL;
    using System;
    using System.Collections;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Threading;
    using System.Windows.Forms;

    public partial class myMainView : Form
    {
        // Fields
        private IContainer components;
        /// <summary>
        /// Static list shared by every instance; each constructor adds a weak reference to itself,
        /// so the list does not keep closed forms alive.
        /// </summary>
        private static ArrayList __ENCList;
        private ToolTip _ToolTip;
        private StatusStrip _StatusStrip;
        private ToolStrip _ToolStrip1;
        private ToolStripButton _ToolStripButton_OpenListCod;
        private ToolStripButton _ToolStripButton_Chart;
        private ToolStripButton _ToolStripButton_Download;
        private ToolStripButton _ToolStripButton_Help;
        private Button _BtDonate;
        private ToolStripStatusLabel _NomeProduto;
        private ToolStripStatusLabel _Autor;
        private ToolStripButton _ToolStripButton_Config;
        private ToolStripButton _ToolStripButton_Close;
        private ToolStripButton _ToolStripButton_History;
        private ToolStripButton _ToolStripButton_Browser;
        private ToolStripButton _ToolStripButton_Custom;
        /// <summary>
        /// lbtVector and jy35j392 are read only in Main_Load, where both go to om52o520.init before
        /// yw92y19 is used.
        /// </summary>
        public byte[] lbtVector;
        public string jy35j392;
        public de12d1 yw92y19;

        // Methods
        static myMainView()
        {
            __ENCList = new ArrayList();
        }

        public myMainView()
        {
            // The Load handler and the fields below are set before InitializeComponent, so they
            // are ready by the time Main_Load runs.
            this.Load += new EventHandler(this.Main_Load);
            __ENCList.Add(new WeakReference(this));
            this.lbtVector = new byte[] { 0x01, 0x02, 0x03, 0x04, 0x05, 0x06, 0x07, 0x08 };
            this.jy35j392 = "YOUR_PASSPHRASE";
            this.yw92y19 = new de12d1();
            this.InitializeComponent();
        }

        private void BtDonate_Click(object sender, EventArgs e)
        {
            // Process.Start hands the address to the system's default handler.
            Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=YOUR_PAYPAL_BUSINESS_ID&lc=PT&item_name=AppDonation&currency_code=EUR&bn=PP%2dDonationsBF%3abtn_donate_LG%2egif%3aNonHosted");
        }

        private void ToolStripButton_Help_Click(object sender, EventArgs e)
        {
            // Uses the project-wide default HelpBox instance, so repeated clicks bring back the
            // same window while it stays open.
            My.MyProject.Forms.HelpBox.MdiParent = this;
            My.MyProject.Forms.HelpBox.Show();
        }

        private void CloseAll_Click(object sender, EventArgs e)
        {
            // Loops over the array taken here, closing each child window before closing the
            // parent.
            Form[] mdiChildren = base.MdiChildren;
            for (int i = 0; i < mdiChildren.Length; i = checked(i + 1))
            {
                Form Filho = mdiChildren[i];
                Filho.Close();
            }
            base.Close();
        }

        private void Main_Load(object sender, EventArgs e)
        {
            this.Hide();
            bool flag = false;
            SplashScreen1 screen1 = new SplashScreen1();
            string str = Conversions.ToString(My.MyProject.Application.Info.Version.Major) + "." + Conversions.ToString(My.MyProject.Application.Info.Version.Build) + "." + Conversions.ToString(My.MyProject.Application.Info.Version.Revision);
            this.Text = this.Text + " v" + str + " - System of Decision Support for Market Trends";
            screen1.Show();
            screen1.Update();
            // Keeps the splash screen visible for two seconds before initialization starts.
            Thread.Sleep(0x7d0);
            try
            {
                om52o520.init(this.lbtVector, this.jy35j392);
                this.yw92y19.w84w12();
                // CompareString with binary comparison returns 0 on equality, so this branch runs
                // when the trimmed jf36j184 is exactly "0". The main window is shown first so that
                // the modal im30i399 dialog has a visible owner.
                if (Operators.CompareString(this.yw92y19.kv39k9.jf36j184.Trim(), Conversions.ToString(0), false) == 0)
                {
                    im30i399 im = new im30i399();
                    im.Initialize(this.yw92y19);
                    this.Show();
                    im.ShowDialog(this);
                    flag = true;
                }
                else if (!this.yw92y19.kv39k9.ks37k216() | (Operators.CompareString(this.yw92y19.kv39k9.jf36j184.Trim(), Conversions.ToString(2), false) == 0))
                {
                    // Reached when ks37k216 returns false or jf36j184 trims to "2"; the | operator
                    // evaluates both checks.
                    this.Show();
                    this.yw92y19.kv39k9.lw43l223();
                    flag = true;
                }
                // Either branch above sets flag, so this block runs only when neither matched.
                if (!flag)
                {
                    this.Show();
                    // Stores today's date as a two-digit day, two-digit month and four-digit year
                    // joined by dashes, before u77u211 and to72t214 run.
                    this.yw92y19.kv39k9.sl68s187 = Strings.Format(DateAndTime.Today, "dd-MM-yyyy");
                    this.yw92y19.kv39k9.u77u211();
                    this.yw92y19.kv39k9.to72t214();
                    screen1.Close();
                }
            }
            catch (Exception exception1)
            {
                // The error is recorded in the VB project-error state, the main window closes, and
                // the state is then cleared.
                ProjectData.SetProjectError(exception1);
                base.Close();
                ProjectData.ClearProjectError();
            }
        }

        private void ToolStripButton_Chart_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.ni48n316.MdiParent = this;
            My.MyProject.Forms.ni48n316.Show();
        }

        private void ToolStripButton_Custom_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.kb38k374.MdiParent = this;
            My.MyProject.Forms.kb38k374.Show();
        }

        private void ToolStripButton_Browser_Click(object sender, EventArgs e)
        {
            // A new browser window is created on each click, unlike the other buttons, which reuse
            // default instances, so several browser windows can be open at once.
            myBrowserView view1 = new myBrowserView();
            view1.MdiParent = this;
            view1.Show();
        }

        private void ToolStripButton_OpenListCod_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.du11d388.MdiParent = this;
            My.MyProject.Forms.du11d388.Show();
        }

        private void ToolStripButton_Close_Click(object sender, EventArgs e)
        {
            // Closing the MDI parent also closes its child windows.
            base.Close();
        }

        private void ToolStripButton_Config_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.nk48n370.MdiParent = this;
            My.MyProject.Forms.nk48n370.Show();
        }

        private void ToolStripButton_History_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.ax2a407.MdiParent = this;
            My.MyProject.Forms.ax2a407.Show();
        }

        private void ToolStripButton_Download_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.yt93y381.MdiParent = this;
            My.MyProject.Forms.yt93y381.Show();
        }
    }
}
