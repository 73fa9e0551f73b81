/*
 * Shows an adapter's current MAC address in an editable text box and its default MAC in a label.
 * It then either parses the edited text and sets it, or restores the default. Index and fm1 must
 * be assigned before the form is shown. The typed text is checked completely before the library is
 * called. Both Set and Restore close the form after their call, whether or not it failed.
 */
using System;
using System.Globalization;
using System.Windows.Forms;

namespace Sample
{
    public partial class fmSetMAC : Form
    {
        /// <summary>
        /// Results greater than this are treated as error codes, for example 0x70000001; zero and
        /// smaller values are success.
        /// </summary>
        public const int ERROR_OFFSET = 0x70000000;
        public const int MaxC = 256;

        /// <summary>
        /// Adapter index used by every library call here; fmMain sets it and fm1 before each
        /// showing.
        /// </summary>
        public int Index;
        public fmMain fm1;

        public fmSetMAC()
        {
            InitializeComponent();
        }

        /* six parts joined with ':', as fmMain shows a MAC */
        private String MacText(int a1, int a2, int a3, int a4, int a5, int a6)
        {
            // The ':' separators match the Split(':') in bkSet1_Click, so shown text can be sent
            // back as long as each part parses.
            return fm1.Hex(a1) + ':' + fm1.Hex(a2) + ':' + fm1.Hex(a3) + ':' + fm1.Hex(a4) + ':' + fm1.Hex(a5) + ':' + fm1.Hex(a6);
        }

        private void fmSetMAC_Load(object sender, EventArgs e)
        {
            int res;
            int a1, a2, a3, a4, a5, a6;
            String sAdapterName = fm1.Space(MaxC);

            res = fm1.nm.GetAdapterName(Index, ref sAdapterName, MaxC);
            if (res > ERROR_OFFSET)
            {
                this.Text = "MAC Address Settings";
            }
            else
            {
                fm1.TrimBuffer(ref sAdapterName);
                this.Text = sAdapterName;
            }

            res = fm1.nm.GetAdapterMac(Index, out a1, out a2, out a3, out a4, out a5, out a6);
            if (res > ERROR_OFFSET)
            {
                fm1.ShowError("GetAdapterMac", res);
                // On this failure edMAC stays empty and lbDefMAC keeps its "---" placeholder.
                return;
            }
            edMAC.Text = MacText(a1, a2, a3, a4, a5, a6);

            res = fm1.nm.GetAdapterDefaultMac(Index, out a1, out a2, out a3, out a4, out a5, out a6);
            if (res > ERROR_OFFSET)
            {
                fm1.ShowError("GetAdapterDefaultMac", res);
                // The current MAC is already shown at this point, but the default label keeps
                // "---".
                return;
            }
            lbDefMAC.Text = MacText(a1, a2, a3, a4, a5, a6);
        }

        private void bkSet1_Click(object sender, EventArgs e)
        {
            int i;
            int res;
            int[] d = new int[6];
            // Whitespace around the whole text is trimmed, but spaces inside a part make TryParse
            // fail. A text using '-' separators splits into one part and is refused.
            String[] parts = edMAC.Text.Trim().Split(':');

            // Six hex parts of one or two digits each; anything else is refused before any call.
            bool ok = parts.Length == 6;
            for (i = 0; ok && i < 6; i++)
            {
                // A limit of two hex digits keeps each value within 0..255, since FF is 255. An
                // empty part, as in "00::1A…", fails TryParse. Because ok is in the loop
                // condition, checking stops at the first bad part.
                ok = parts[i].Length <= 2 && int.TryParse(parts[i], NumberStyles.AllowHexSpecifier, null, out d[i]);
            }
            if (!ok)
            {
                MessageBox.Show("Please specify MAC address as six hex parts, e.g. 00:1A:2B:3C:4D:5E!");
                return;
            }

            // For example, 00:1A:2b:3C:4D:5E sends 0, 26, 43, 60, 77, 94; hex parsing accepts both
            // upper and lower case.
            res = fm1.nm.SetAdapterMac(Index, d[0], d[1], d[2], d[3], d[4], d[5]);
            if (res > ERROR_OFFSET)
            {
                fm1.ShowError("SetAdapterMac", res);
            }
            // Only a call that was actually made closes the form; refused input returned earlier
            // so the user can correct it.
            this.Close();
        }

        private void bkSet2_Click(object sender, EventArgs e)
        {
            // Needs no input: the library restores the default by itself, with no value read from
            // lbDefMAC.
            int res = fm1.nm.SetAdapterDefaultMac(Index);
            if (res > ERROR_OFFSET)
            {
                fm1.ShowError("SetAdapterDefaultMac", res);
            }
            this.Close();
        }

        private void bkClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
