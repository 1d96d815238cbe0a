// Stand-in for the device agent installation wizard component (InstWiz of PosDamInstWizAx).
// It keeps a list of devices (address and port) and shows a plain modal dialog where the
// user enters one device's address and port.
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace PosDamInstWizAx
{
    public class InstWiz
    {
        private readonly List<KeyValuePair<string, int>> devices = new List<KeyValuePair<string, int>>();

        public int GetCount()
        {
            return devices.Count;
        }

        // 0 and the device's address and port; 1 for an index outside the list
        public int GetDevice(int index, ref string dev, ref int port)
        {
            if (index < 0 || index >= devices.Count)
                return 1;
            dev = devices[index].Key;
            port = devices[index].Value;
            return 0;
        }

        public void AddDevice(string ip, int port)
        {
            devices.Add(new KeyValuePair<string, int>(ip, port));
        }

        public void RemoveDevice(int index)
        {
            if (index >= 0 && index < devices.Count)
                devices.RemoveAt(index);
        }

        public void Clear()
        {
            devices.Clear();
        }

        // Shows the wizard; returns how many devices it added (0 on Cancel)
        public int Show()
        {
            using (var form = new Form())
            {
                var ip = new TextBox { Name = "IPEdit", Location = new Point(80, 12), Width = 140 };
                var port = new TextBox { Name = "PortEdit", Location = new Point(80, 40), Width = 60, Text = "80" };
                var ok = new Button { Name = "OkButton", Text = "Add", Location = new Point(64, 76), DialogResult = DialogResult.OK };
                var cancel = new Button { Name = "CancelButton", Text = "Cancel", Location = new Point(148, 76), DialogResult = DialogResult.Cancel };
                form.Text = "Installation Wizard";
                form.ClientSize = new Size(236, 112);
                form.FormBorderStyle = FormBorderStyle.FixedDialog;
                form.Controls.AddRange(new Control[] {
                    new Label { Text = "IP address:", Location = new Point(8, 15), AutoSize = true },
                    new Label { Text = "Port:", Location = new Point(8, 43), AutoSize = true },
                    ip, port, ok, cancel });
                form.AcceptButton = ok;
                form.CancelButton = cancel;
                int value;
                if (form.ShowDialog() != DialogResult.OK || ip.Text.Trim() == "" || !int.TryParse(port.Text, out value))
                    return 0;
                AddDevice(ip.Text.Trim(), value);
                return 1;
            }
        }
    }
}
