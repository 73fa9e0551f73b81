/*
 * Lists the machine's network adapters through an NManagerLib.NManClass instance and shows details
 * of the selected one. On load it turns on the library log and fills the list view. Each refresh
 * re-enumerates the adapters into rows, and selecting a row queries that adapter by index to fill
 * the label panel. Adapter indexes are list-view row positions, so every action reads
 * SelectedIndices[0] and passes it to the library or a dialog. Library results above ERROR_OFFSET
 * are treated as errors and reported with ShowError, and dialogs that change settings are followed
 * by a refresh.
 */
using System;
using System.Windows.Forms;

namespace Sample
{
    public partial class fmMain : Form
    {
        /// <summary>
        /// Library results greater than this value are read as error codes rather than counts,
        /// flags or success; every check uses a strict greater-than.
        /// </summary>
        public const int ERROR_OFFSET = 0x70000000;
        /// <summary>
        /// Length of each string buffer handed to the library, also passed as the buffer-size
        /// argument.
        /// </summary>
        public const int MaxC = 256;

        /// <summary>
        /// The one library instance this form uses; it is public, so dialogs given this form
        /// through fm1 can reach it.
        /// </summary>
        public NManagerLib.NManClass nm = new NManagerLib.NManClass();

        /// <summary>
        /// Each dialog is created once with the form and reused for every opening, so values left
        /// on it persist between uses.
        /// </summary>
        fmSetIP fmSetIP1 = new fmSetIP();
        fmSetMAC fmSetMAC1 = new fmSetMAC();
        fmFirewall fmFirewall1 = new fmFirewall();
        fmPing fmPing1 = new fmPing();

        public fmMain()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Shows the API name with the code in uppercase hex, e.g. err 0x70000001 gives
        /// "GetAdapterName Error #70000001".
        /// </summary>
        public void ShowError(string api, int err)
        {
            String s;

            s = api + " Error #" + err.ToString("X");
            MessageBox.Show(s);
        }

        /// <summary>
        /// Builds a buffer of len null characters, not spaces, to pass by ref to library calls that
        /// return strings.
        /// </summary>
        public String Space(int len)
        {
            return new String((Char)0, len);
        }

        /* trim spaces and null characters */
        public void TrimBuffer(ref String buf)
        {
            // Trim() removes surrounding whitespace, which does not include '\0', so a second pass
            // strips the leading and trailing nulls left from the Space buffer.
            buf = buf.Trim();
            buf = buf.Trim('\0');
        }

        public String Hex(int d)
        {
            // Formats as at least two uppercase hex digits, e.g. 10 gives "0A" and 255 gives "FF".
            return String.Format("{0:X2}", d);
        }

        /// <summary>
        /// Rebuilds the whole adapter list from the library, then restores the selection, which in
        /// turn fills the detail labels through lv_SelectedIndexChanged.
        /// </summary>
        private void bkRefresh_Click(object sender, EventArgs e)
        {
            int i;
            int cnt;
            int err = 0;
            int curr_i;
            int dhcp = 0;
            int ver;
            String Name;
            String IP;
            String Mask;
            String Gateway;
            ListViewItem lvi;

            /* Get N-Manager library version */
            ver = nm.GetNManagerVersion();

            // Splits the integer version by decimal place, e.g. 123 becomes "1.2.3"; values above
            // 999 keep the extra digits in the first part, so 1234 gives "12.3.4".
            lbVer.Text =
                (ver / 100).ToString() + "." +
                ((ver % 100) / 10).ToString() + "." +
                (ver % 10).ToString();

            // Remembers the selected row before clearing; with no selection, row 0 is chosen
            // afterwards.
            if (lv.SelectedIndices.Count < 1)
            {
                curr_i = 0;
            }
            else
            {
                curr_i = lv.SelectedIndices[0];
            }

            /* Get adapter list and state */
            lv.Items.Clear();
            // The returned count also bounds the index i passed to every per-adapter call below.
            cnt = nm.EnumerateAdapters();
            if (cnt > ERROR_OFFSET)
            {
                ShowError("EnumerateAdapters", cnt);
                return;
            }
            for (i = 0; i < cnt; i++)
            {
                Name = Space(MaxC);
                err = nm.GetAdapterName(i, ref Name, MaxC);
                // Any failed name or IP call stops the refresh, leaving only the rows added so
                // far.
                if (err > ERROR_OFFSET)
                {
                    ShowError("GetAdapterName", err);
                    return;
                }
                TrimBuffer(ref Name);
                lvi = lv.Items.Add(Name);

                Name = Space(MaxC);
                // 0 and 1 map to text; any other result is shown as an error code, and TrimBuffer
                // then removes its leading space.
                err = nm.IsAdapterEnabled(i);
                switch (err)
                {
                    case 0:
                        Name = "Disabled";
                        break;
                    case 1:
                        Name = "Enabled";
                        break;
                    default:
                        Name = " Error #" + err.ToString("X");
                        break;
                }
                TrimBuffer(ref Name);
                lvi.SubItems.Add(Name);

                IP = Space(MaxC);
                Mask = Space(MaxC);
                Gateway = Space(MaxC);
                // Row columns follow the designer's order: name, state, IP, mask, gateway, DHCP.
                // The call writes dhcp, which is shown as a raw number.
                err = nm.GetAdapterIPInfo(
                     i,
                     ref IP, ref Mask, ref Gateway,
                     out dhcp, MaxC);
                if (err > ERROR_OFFSET)
                {
                    ShowError("GetAdapterIPInfo", err);
                    return;
                }

                TrimBuffer(ref IP);
                TrimBuffer(ref Mask);
                TrimBuffer(ref Gateway);
                lvi.SubItems.Add(IP);
                lvi.SubItems.Add(Mask);
                lvi.SubItems.Add(Gateway);
                lvi.SubItems.Add(dhcp.ToString());

            }

            // If the list shrank below the remembered row, selection falls back to row 0, e.g. row
            // 4 remembered with cnt 3 selects row 0.
            if (cnt - 1 < curr_i && cnt > 0)
            {
                curr_i = 0;
            }
            if (cnt > 0)
            {
                // Setting Selected raises SelectedIndexChanged, which loads the detail labels for
                // this row.
                lv.Items[curr_i].Selected = true;
            }
        }

        private void fmMain_Load(object sender, EventArgs e)
        {
            // Turns on the library log and writes a marker line, then runs the same refresh as the
            // button to fill the list.
            nm.EnableLog("NMAN-LOG.txt", 0);
            nm.WriteLog("C# Sample");
            bkRefresh_Click(sender, e);
        }

        /// <summary>
        /// Fills the detail labels, using the selected row position as the adapter index; with no
        /// selection, as while the list is being cleared, nothing changes.
        /// </summary>
        private void lv_SelectedIndexChanged(object sender, EventArgs e)
        {
            int i;
            int err = 0;
            int dhcp = 0;
            String Name;
            String IP;
            String Mask;
            String Gateway;
            String S;
            int a1 = 0, a2 = 0, a3 = 0, a4 = 0, a5 = 0, a6 = 0;

            if (lv.SelectedIndices.Count >= 1)
            {
                i = lv.SelectedIndices[0];

                /* Adapter name */
                Name = Space(MaxC);
                err = nm.GetAdapterName(i, ref Name, MaxC);
                // Name, GUID and DNS failures reset their own label and return, so later labels
                // keep their earlier text. An IP failure only resets its labels and carries on.
                if (err > ERROR_OFFSET)
                {
                    lbName.Text = "---";
                    ShowError("GetAdapterName", err);
                    return;
                }
                TrimBuffer(ref Name);
                lbName.Text = Name;

                
                /* Adapter GUID */
                Name = Space(MaxC);
                err = nm.GetAdapterGUID(i, ref Name, MaxC);
                if (err > ERROR_OFFSET)
                {
                    lbGUID.Text = "---";
                    ShowError("GetAdapterGUID", err);
                    return;
                }
                TrimBuffer(ref Name);
                lbGUID.Text = Name;

                /* Adatper IP, Mask, Gateway, DHCP */
                IP = Space(MaxC);
                Mask = Space(MaxC);
                Gateway = Space(MaxC);
                err = nm.GetAdapterIPInfo(
                     i, ref IP, ref Mask, ref Gateway, out dhcp, MaxC);
                if (err > ERROR_OFFSET)
                {
                    lbIP.Text = "---";
                    lbMask.Text = "---";
                    lbGateway.Text = "---";
                    ShowError("GetAdapterIPInfo", err);
                }
                else
                {
                    TrimBuffer(ref IP);
                    TrimBuffer(ref Mask);
                    TrimBuffer(ref Gateway);
                    lbIP.Text = IP;
                    lbMask.Text = Mask;
                    lbGateway.Text = Gateway;
                    lbDHCP.Text = dhcp.ToString();
                }

                /* Adapter MAC address */
                err = nm.GetAdapterMac(i, out a1, out a2, out a3, out a4, out a5, out a6);
                // A MAC failure is not reported; the label just shows dashes.
                if (err > ERROR_OFFSET)
                {
                    lbMAC.Text = "---";
                }
                else
                {
                    // Each of the six values becomes two hex digits joined by colons, e.g.
                    // 0,26,43,60,77,94 gives "00:1A:2B:3C:4D:5E".
                    lbMAC.Text =
                        Hex(a1) + ':' + Hex(a2) + ':' + Hex(a3) + ':' + Hex(a4) + ':' + Hex(a5) + ':' + Hex(a6);
                }
                

                /* Adapter state */
                Name = Space(MaxC);
                err = nm.IsAdapterEnabled(i);
                switch (err)
                {
                    case 0:
                        Name = "Disabled";
                        break;
                    case 1:
                        Name = "Enabled";
                        break;
                    default:
                        Name = " Error #" + err.ToString("X");
                        break;
                }
                TrimBuffer(ref Name);
                lbEn.Text = Name;

                /* Adapter firewall state */
                Name = Space(MaxC);
                // Uses the same 0/1 mapping as the adapter state above.
                err = nm.GetAdapterFirewallState(i);
                switch (err)
                {
                    case 0:
                        Name = "Disabled";
                        break;
                    case 1:
                        Name = "Enabled";
                        break;
                    default:
                        Name = " Error #" + err.ToString("X");
                        break;
                }
                TrimBuffer(ref Name);
                lbAFir.Text = Name;

                /* Adapter DNS */
                S = Space(MaxC);
                err = nm.GetAdapterDNS(i, ref S, MaxC);
                if (err > ERROR_OFFSET)
                {
                    lbDNS.Text = "---";
                    ShowError("GetAdapterDNS", err);
                    return;
                }
                TrimBuffer(ref S);
                lbDNS.Text = S;
            }
        }

        private void bkEnable_Click(object sender, EventArgs e)
        {
            if (lv.SelectedIndices.Count >= 1)
            {
                int idx = lv.SelectedIndices[0];

                int er;

                // Refresh repaints the label at once, because the enable or disable call below
                // runs on the UI thread before the form would otherwise repaint.
                lbEn.Text = "Wait...";
                lbEn.Refresh();

                er = nm.IsAdapterEnabled(idx);
                // Only a result of exactly 1 disables; 0 or any error code leads to an enable
                // attempt.
                if (er == 1)
                {
                    nm.DisableAdapter(idx);
                }
                else
                {
                    /* Disabled or Error */
                    nm.EnableAdapter(idx);
                }

                // Re-reads all adapters so the row and labels show the new state.
                bkRefresh_Click(sender, e);
            }

        }

        private void bkIPSet_Click(object sender, EventArgs e)
        {
            if (lv.SelectedIndices.Count >= 1)
            {
                int idx = lv.SelectedIndices[0];

                // Index and fm1 must be set before ShowDialog, which blocks until the dialog
                // closes; the list is refreshed afterwards whatever the dialog did.
                fmSetIP1.Index = idx;
                fmSetIP1.fm1 = this;
                fmSetIP1.ShowDialog();

                bkRefresh_Click(sender, e);
            }

        }

        private void bkProperties_Click(object sender, EventArgs e)
        {
            if (lv.SelectedIndices.Count >= 1)
            {
                int idx = lv.SelectedIndices[0];

                // No refresh follows, so changes made there appear only after a later refresh.
                nm.OpenAdapterProperties(idx);
            }

        }

        private void bkMACSet_Click(object sender, EventArgs e)
        {
            if (lv.SelectedIndices.Count >= 1)
            {
                int idx = lv.SelectedIndices[0];

                // Follows the same set-then-show-then-refresh order as the IP dialog.
                fmSetMAC1.Index = idx;
                fmSetMAC1.fm1 = this;
                fmSetMAC1.ShowDialog();

                bkRefresh_Click(sender, e);
            }

        }

        private void bkClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void bkFirewall_Click(object sender, EventArgs e)
        {
            if (lv.SelectedIndices.Count >= 1)
            {
                int idx = lv.SelectedIndices[0];

                // Follows the same set-then-show-then-refresh order as the IP dialog.
                fmFirewall1.Index = idx;
                fmFirewall1.fm1 = this;
                fmFirewall1.ShowDialog();

                bkRefresh_Click(sender, e);
            }

        }

        private void bkPing_Click(object sender, EventArgs e)
        {
            // Needs no selected adapter and triggers no refresh.
            fmPing1.fm1 = this;
            fmPing1.ShowDialog();
        }

        private void enableLogToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Uses the same log file and arguments as at load.
            nm.EnableLog("NMAN-LOG.txt", 0);
        }

        private void disableLogToolStripMenuItem_Click(object sender, EventArgs e)
        {
            nm.DisableLog();
        }

        private void refreshToolStripMenuItem_Click(object sender, EventArgs e)
        {
            bkRefresh_Click(sender, e);
        }

        private void exitToolStripMenuItem_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void homepageToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Opens the address through the shell's default handler.
            System.Diagnostics.Process.Start("http://www.vendor.example/nman/");
        }
    }
        
}
