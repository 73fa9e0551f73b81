/*
 * Drives the main window through its controls and menus and checks the adapter list, the detail
 * labels and the log file NMAN-LOG.txt. Ui finds controls by name and clicks buttons or menu
 * items. Some tests change adapters directly through fm.nm and then refresh, so the list only
 * shows a change after bkRefresh or the refresh menu item. Adapter rows are expected in the order
 * of NetworkInterface.GetAllNetworkInterfaces, so a row index also indexes that array.
 */
using System;
using System.IO;
using System.Linq;
using System.Net.NetworkInformation;
using System.Windows.Forms;
using Sample;
using Xunit;

namespace Sample.Tests
{
    static class Ui
    {
        /* the main window as Program starts it: Load enables the log and fills the list */
        public static fmMain Open()
        {
            fmMain fm = new fmMain();
            fm.Show();
            return fm;
        }

        /// <summary>
        /// Searches direct children only, so a control inside a panel is not found. A control of
        /// another type throws InvalidCastException.
        /// </summary>
        public static T Get<T>(Control parent, string name) where T : Control
        {
            return (T)parent.Controls[name];
        }

        public static string Text(Control parent, string name)
        {
            return parent.Controls[name].Text;
        }

        public static ListView List(fmMain fm)
        {
            return Get<ListView>(fm, "lv");
        }

        public static void Click(Control parent, string name)
        {
            // Button.PerformClick does nothing when the button cannot be selected, for example
            // when it is hidden or disabled.
            Get<Button>(parent, name).PerformClick();
        }

        public static void Menu(fmMain fm, string name)
        {
            // Searches one level of drop-down items under each top-level menu. First throws
            // InvalidOperationException when no item has the name.
            MenuStrip menu = Get<MenuStrip>(fm, "menuStrip1");
            menu.Items.OfType<ToolStripMenuItem>().SelectMany(m => m.DropDownItems.OfType<ToolStripItem>()).First(i => i.Name == name).PerformClick();
        }

        public static void Select(fmMain fm, int row)
        {
            // The tests rely on this selection updating the main window's detail labels.
            List(fm).Items[row].Selected = true;
        }

        public static string ReadLog()
        {
            // FileShare.ReadWrite lets the log be read while it may still be open for writing.
            using (StreamReader r = new StreamReader(new FileStream("NMAN-LOG.txt", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)))
                return r.ReadToEnd();
        }
    }

    public class fmMainTests
    {
        [Fact]
        public void StartShowsVersionLogsAndSelectsFirstAdapter()
        {
            // File.Delete does not throw when the file is absent. Deleting first makes the log
            // start with this run's EnableLog line.
            File.Delete("NMAN-LOG.txt");
            using (fmMain fm = Ui.Open())
            {
                Assert.Equal("1.0.0", Ui.Text(fm, "lbVer"));
                Assert.StartsWith("EnableLog" + Environment.NewLine + "C# Sample" + Environment.NewLine, Ui.ReadLog());
                Assert.Equal(NetworkInterface.GetAllNetworkInterfaces().Select(n => n.Name), Ui.List(fm).Items.Cast<ListViewItem>().Select(i => i.Text));
                Assert.Equal(new[] { 0 }, Ui.List(fm).SelectedIndices.Cast<int>());
                Assert.Equal(Ui.List(fm).Items[0].Text, Ui.Text(fm, "lbName"));
            }
        }

        [Fact]
        public void RefreshRereadsRowsAndKeepsSelection()
        {
            using (fmMain fm = Ui.Open())
            {
                int last = Ui.List(fm).Items.Count - 1;
                Ui.Select(fm, last);
                // The adapter is changed behind the window's back, so the row stays stale until
                // the refresh. Subitem 1 holds the status, and each row has 6 subitems.
                fm.nm.DisableAdapter(last);
                Ui.Click(fm, "bkRefresh");
                Assert.Equal("Disabled", Ui.List(fm).Items[last].SubItems[1].Text);
                Assert.Equal(6, Ui.List(fm).Items[last].SubItems.Count);
                Assert.Equal(last, Ui.List(fm).SelectedIndices[0]);

                fm.nm.EnableAdapter(last);
                // The menu refresh must behave like the button, including keeping the selected
                // row.
                Ui.Menu(fm, "refreshToolStripMenuItem");
                Assert.Equal("Enabled", Ui.List(fm).Items[last].SubItems[1].Text);
                Assert.Equal(last, Ui.List(fm).SelectedIndices[0]);
            }
        }

        [Fact]
        public void SelectingAnAdapterFillsItsDetails()
        {
            using (fmMain fm = Ui.Open())
            {
                int lo = Ui.List(fm).Items.Cast<ListViewItem>().First(i => i.Text == "lo").Index;
                // The DNS list is stored and shown verbatim, as one comma-separated string.
                fm.nm.SetAdapterDNS(lo, "127.0.0.53,127.0.0.54");
                fm.nm.EnableAdapterFirewall(lo);
                Ui.Click(fm, "bkRefresh");
                Ui.Select(fm, lo);

                Assert.Equal("lo", Ui.Text(fm, "lbName"));
                // Row index lo also indexes GetAllNetworkInterfaces, so lbGUID must equal that
                // interface's Id.
                Assert.Equal(NetworkInterface.GetAllNetworkInterfaces()[lo].Id, Ui.Text(fm, "lbGUID"));
                Assert.Equal("127.0.0.1", Ui.Text(fm, "lbIP"));
                Assert.Equal("255.0.0.0", Ui.Text(fm, "lbMask"));
                Assert.Equal("", Ui.Text(fm, "lbGateway"));
                // For loopback, the expected gateway is empty and the expected DHCP text is "0",
                // not "Disabled".
                Assert.Equal("0", Ui.Text(fm, "lbDHCP"));
                Assert.Equal("00:00:00:00:00:00", Ui.Text(fm, "lbMAC"));
                Assert.Equal("Enabled", Ui.Text(fm, "lbEn"));
                Assert.Equal("Enabled", Ui.Text(fm, "lbAFir"));
                Assert.Equal("127.0.0.53,127.0.0.54", Ui.Text(fm, "lbDNS"));
            }
        }

        [Fact]
        public void EnableDisableTogglesTheSelectedAdapter()
        {
            using (fmMain fm = Ui.Open())
            {
                Ui.Select(fm, 0);
                string before = Ui.Text(fm, "lbEn");
                // bkEnable toggles the selected adapter. Its row's subitem 1 must match lbEn, and
                // a second click restores the first state.
                Ui.Click(fm, "bkEnable");
                Assert.NotEqual(before, Ui.Text(fm, "lbEn"));
                Assert.Equal(Ui.Text(fm, "lbEn"), Ui.List(fm).Items[0].SubItems[1].Text);
                Ui.Click(fm, "bkEnable");
                Assert.Equal(before, Ui.Text(fm, "lbEn"));
            }
        }

        [Fact]
        public void AdapterPropertiesReachesTheSelectedAdapter()
        {
            using (fmMain fm = Ui.Open())
            {
                int last = Ui.List(fm).Items.Count - 1;
                Ui.Select(fm, last);
                Ui.Click(fm, "bkProperties");
                // The properties call must be the last line logged, with the row index as its
                // argument.
                Assert.EndsWith("OpenAdapterProperties(" + last + ")" + Environment.NewLine, Ui.ReadLog());
            }
        }

        [Fact]
        public void LogMenuStopsAndRestartsTheLog()
        {
            using (fmMain fm = Ui.Open())
            {
                Ui.Menu(fm, "disableLogToolStripMenuItem");
                // While the log is off, a refresh must add nothing to the file.
                string stopped = Ui.ReadLog();
                Ui.Click(fm, "bkRefresh");
                Assert.Equal(stopped, Ui.ReadLog());

                Ui.Menu(fm, "enableLogToolStripMenuItem");
                Ui.Click(fm, "bkRefresh");
                // Only the text written after the stop is searched. Re-enabling logs EnableLog,
                // and the refresh then logs GetNManagerVersion and EnumerateAdapters in that
                // order.
                Assert.Contains("EnableLog" + Environment.NewLine + "GetNManagerVersion" + Environment.NewLine + "EnumerateAdapters", Ui.ReadLog().Substring(stopped.Length));
            }
        }

        [Fact]
        public void CloseAndExitCloseTheWindow()
        {
            // No using block here, because closing a form shown with Show disposes it, and
            // IsDisposed checks that.
            fmMain fm = Ui.Open();
            Ui.Click(fm, "bkClose");
            Assert.True(fm.IsDisposed);

            fm = Ui.Open();
            Ui.Menu(fm, "exitToolStripMenuItem");
            Assert.True(fm.IsDisposed);
        }
    }
}
