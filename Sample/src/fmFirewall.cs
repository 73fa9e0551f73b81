/*
 * Loads one adapter's firewall state and the Windows firewall's state into check boxes when the
 * form loads. Each Set button then writes back only its own group. Index and fm1 must be assigned
 * before the form is shown, because the Load handler calls through fm1 straight away. Each library
 * result above ERROR_OFFSET is passed to fm1.ShowError with the call's name.
 */
using System;
using System.Windows.Forms;

namespace Sample
{
    public partial class fmFirewall : Form
    {
        /// <summary>
        /// Results greater than this are treated as error codes and smaller ones as data. For
        /// example, 0x70000001 is an error and 1 means on; the value itself counts as data.
        /// </summary>
        public const int ERROR_OFFSET = 0x70000000;
        /// <summary>
        /// The same number sizes the name buffer built by fm1.Space and is passed to GetAdapterName
        /// as its limit.
        /// </summary>
        public const int MaxC = 256;

        /// <summary>
        /// Adapter index used by every library call here; fmMain sets it and fm1 before each
        /// showing.
        /// </summary>
        public int Index;
        public fmMain fm1;

        public fmFirewall()
        {
            InitializeComponent();
        }

        private void fmFirewall_Load(object sender, EventArgs e)
        {
            int res;
            int exc, notif;
            String sAdapterName = fm1.Space(MaxC);

            res = fm1.nm.GetAdapterName(Index, ref sAdapterName, MaxC);
            // A failed name lookup is not fatal: the title falls back to fixed text and the
            // firewall states are still read.
            if (res > ERROR_OFFSET)
            {
                this.Text = "Firewall Settings";
            }
            else
            {
                fm1.TrimBuffer(ref sAdapterName);
                this.Text = sAdapterName;
            }

            // 1 is on and 0 is off; above ERROR_OFFSET is an error code.
            res = fm1.nm.GetAdapterFirewallState(Index);
            if (res > ERROR_OFFSET)
            {
                fm1.ShowError("GetAdapterFirewallState", res);
                // Returning here leaves all four boxes at their unchecked designer default,
                // including the Windows-firewall boxes, which are never read.
                return;
            }
            // Any result other than 1 leaves the box clear.
            cbAFir.Checked = (res == 1);

            // The result is the Windows firewall on (1) or off (0); the two outs are its flags.
            res = fm1.nm.GetWindowsFirewallStatus(out exc, out notif);
            if (res > ERROR_OFFSET)
            {
                fm1.ShowError("GetWindowsFirewallStatus", res);
                return;
            }
            cbWFir.Checked = (res == 1);
            // Any nonzero flag counts as set, so exc = 2 checks the box just as 1 does.
            cbExc.Checked = (exc != 0);
            cbNotif.Checked = (notif != 0);
        }

        private void bkSet1_Click(object sender, EventArgs e)
        {
            int res;

            // Only the adapter firewall is changed here; edits to the Windows-firewall boxes are
            // ignored by this button.
            if (cbAFir.Checked)
            {
                res = fm1.nm.EnableAdapterFirewall(Index);
                if (res > ERROR_OFFSET)
                {
                    fm1.ShowError("EnableAdapterFirewall", res);
                }
            }
            else
            {
                res = fm1.nm.DisableAdapterFirewall(Index);
                if (res > ERROR_OFFSET)
                {
                    fm1.ShowError("DisableAdapterFirewall", res);
                }
            }
            // The form closes even after a failed call, once the error has been shown; opening it
            // again rereads the real state.
            this.Close();
        }

        private void bkSet2_Click(object sender, EventArgs e)
        {
            int res;

            if (cbWFir.Checked)
            {
                // The two flags are sent only when enabling, so cbExc and cbNotif have no effect
                // while cbWFir is clear.
                res = fm1.nm.EnableWindowsFirewall(cbExc.Checked ? 1 : 0, cbNotif.Checked ? 1 : 0);
                if (res > ERROR_OFFSET)
                {
                    fm1.ShowError("EnableWindowsFirewall", res);
                }
            }
            else
            {
                res = fm1.nm.DisableWindowsFirewall();
                if (res > ERROR_OFFSET)
                {
                    fm1.ShowError("DisableWindowsFirewall", res);
                }
            }
            this.Close();
        }

        private void bkClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
