/*
 * Tests the MAC-address and firewall dialogs against a live main window, checking that each
 * setting reaches the adapter and shows up again. Each test opens fmMain with Ui.Open, builds a
 * dialog with Index set to an adapter row and fm1 set to that window, shows it, edits its controls
 * by name and clicks a set button. The main window's labels are then refreshed and compared. After
 * each set step a new dialog is built, because the assertions expect the values to be read when
 * the dialog is shown.
 */
using System.Windows.Forms;
using Sample;
using Xunit;

namespace Sample.Tests
{
    public class DialogTests
    {
        /// <summary>
        /// Reads a checkbox by control name. An unknown name gives null from Controls, so reading
        /// Checked then throws.
        /// </summary>
        static bool Check(Form dlg, string name)
        {
            return Ui.Get<CheckBox>(dlg, name).Checked;
        }

        static void Check(Form dlg, string name, bool on)
        {
            Ui.Get<CheckBox>(dlg, name).Checked = on;
        }

        [Fact]
        public void MacIsSetThenRestoredToTheDefault()
        {
            using (fmMain fm = Ui.Open())
            {
                // The last row becomes the main window's current adapter, and its lbMAC text is
                // kept as the default address to compare against.
                int last = Ui.List(fm).Items.Count - 1;
                Ui.Select(fm, last);
                string mac = Ui.Text(fm, "lbMAC");
                fmSetMAC dlg = new fmSetMAC { Index = last, fm1 = fm };
                dlg.Show();
                Assert.Equal(Ui.Text(fm, "lbName"), dlg.Text);
                Assert.Equal(mac, Ui.Text(dlg, "edMAC"));
                Assert.Equal(mac, Ui.Text(dlg, "lbDefMAC"));

                // Mixed-case input must come back upper-cased after refresh, so 02:1a:2B:3c:4D:5e
                // is expected as 02:1A:2B:3C:4D:5E.
                Ui.Get<TextBox>(dlg, "edMAC").Text = "02:1a:2B:3c:4D:5e";
                Ui.Click(dlg, "bkSet1");
                // bkSet1 is expected to close and dispose the dialog.
                Assert.True(dlg.IsDisposed);
                // Main-window labels only change after a refresh.
                Ui.Click(fm, "bkRefresh");
                Assert.Equal("02:1A:2B:3C:4D:5E", Ui.Text(fm, "lbMAC"));

                dlg = new fmSetMAC { Index = last, fm1 = fm };
                dlg.Show();
                Assert.Equal("02:1A:2B:3C:4D:5E", Ui.Text(dlg, "edMAC"));
                // lbDefMAC keeps the original address after a change, and bkSet2 is expected to
                // restore it.
                Assert.Equal(mac, Ui.Text(dlg, "lbDefMAC"));
                Ui.Click(dlg, "bkSet2");
                Ui.Click(fm, "bkRefresh");
                Assert.Equal(mac, Ui.Text(fm, "lbMAC"));
            }
        }

        [Fact]
        public void FirewallsAreTurnedOnAndOff()
        {
            using (fmMain fm = Ui.Open())
            {
                // Row 0's adapter firewall starts off. bkSet1 applies cbAFir, and the result is
                // read back through lbAFir.
                fmFirewall dlg = new fmFirewall { Index = 0, fm1 = fm };
                dlg.Show();
                Assert.Equal(Ui.Text(fm, "lbName"), dlg.Text);
                Assert.False(Check(dlg, "cbAFir"));
                Check(dlg, "cbAFir", true);
                Ui.Click(dlg, "bkSet1");
                Ui.Click(fm, "bkRefresh");
                Assert.Equal("Enabled", Ui.Text(fm, "lbAFir"));

                dlg = new fmFirewall { Index = 0, fm1 = fm };
                dlg.Show();
                Assert.True(Check(dlg, "cbAFir"));
                Check(dlg, "cbAFir", false);
                Ui.Click(dlg, "bkSet1");
                Ui.Click(fm, "bkRefresh");
                Assert.Equal("Disabled", Ui.Text(fm, "lbAFir"));

                dlg = new fmFirewall { Index = 0, fm1 = fm };
                dlg.Show();
                Assert.False(Check(dlg, "cbWFir"));
                Check(dlg, "cbWFir", true);
                Check(dlg, "cbExc", true);
                Check(dlg, "cbNotif", true);
                // bkSet2 applies cbWFir, cbExc and cbNotif together. Nothing in the main window
                // shows these, so the next dialog's checkboxes are the check.
                Ui.Click(dlg, "bkSet2");

                dlg = new fmFirewall { Index = 0, fm1 = fm };
                dlg.Show();
                Assert.True(Check(dlg, "cbWFir") && Check(dlg, "cbExc") && Check(dlg, "cbNotif"));
                // Only cbWFir is cleared here, and only cbWFir is checked afterwards.
                Check(dlg, "cbWFir", false);
                Ui.Click(dlg, "bkSet2");

                dlg = new fmFirewall { Index = 0, fm1 = fm };
                dlg.Show();
                Assert.False(Check(dlg, "cbWFir"));
            }
        }
    }
}
