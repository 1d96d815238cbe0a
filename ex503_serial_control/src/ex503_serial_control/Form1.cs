/*
 * Searches for devices with the UdpsAx component, fills the connection fields from the chosen
 * device, opens a link to it through the IoNvtAx component, exchanges text, and reads or writes
 * the remote serial settings. Both components are created in Form1_Load, and results come back
 * through their events rather than return values. Search events fill ModulesListBox and
 * deviceIndexes. Status events change the connect button label and, right after a connect, either
 * push or request serial settings. GUIToStruct and StructToGUI convert between the five combo
 * boxes and an IoNvtSerialT by item position, so they depend on the item order set in the
 * designer.
 */
using System;
using System.Data;
using System.Text;
using System.Windows.Forms;

namespace ex503_serial_control
{
    public partial class Form1 : Form
    {
        // The device index of each list entry
        private readonly System.Collections.Generic.List<int> deviceIndexes = new System.Collections.Generic.List<int>();

        public Form1()
        {
            // Builds only the controls; UdpSetup and NVT stay null until Form1_Load creates them.
            InitializeComponent();
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            UdpSetup = new UdpsAx.Udps();
            NVT = new IoNvtAx.IoNvt();

            // Without these subscriptions, search results, status changes, received data and
            // settings replies would never reach the form.
            UdpSetup.OnSearching += UdpSetup_OnSearching;
            UdpSetup.OnSearch += UdpSetup_OnSearch;
            UdpSetup.OnError += UdpSetup_OnError;
            NVT.OnStatus += NVT_OnStatus;
            NVT.OnReceive += NVT_OnReceive;
            NVT.OnSerial += NVT_OnSerial;
            NVT.OnError += NVT_OnError;
        }

        private void SearchButton_Click(object sender, EventArgs e)
        {
            // Results arrive through OnSearching, then OnSearch or OnError.
            UdpSetup.Search();     
        }

        private void ModulesListBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Maps the list row to a device index through deviceIndexes, because rows skip devices
            // that GetDevice rejected. For example, if device 1 failed during the search, rows 0
            // and 1 map to devices 0 and 2. With no selection, SelectedIndex is -1 and index
            // becomes -1.
            int index = ModulesListBox.SelectedIndex < 0 ? -1 : deviceIndexes[ModulesListBox.SelectedIndex];

            // The properties below are read right after GetDevice succeeds, the same pattern
            // OnSearch uses for MAC. A -1 result leaves every field unchanged.
            if ((index >= 0) && (UdpSetup.GetDevice(index) != -1))
            {
                IPEdit.Text = UdpSetup.IP;
                PortEdit.Text = UdpSetup.Port.ToString();

                // Only the value 1 checks the box; any other value unchecks it.
                if (UdpSetup.NvtEnable == 1) NVTCheckBox.Checked = true;
                else NVTCheckBox.Checked = false;

                if (UdpSetup.TeaEnable == 1) TEACheckBox.Checked = true;
                else TEACheckBox.Checked = false;

                DeviceTypeLabel.Text = UdpSetup.DevType;

                FirmwareLabel.Text = UdpSetup.Firmware;

            }
        }

        private void UdpSetup_OnSearching()
        {
            // Clears the details of the previous search. If clearing the list raises
            // SelectedIndexChanged, that handler sees index -1 and returns without reading
            // deviceIndexes.
            ModulesListBox.Items.Clear();
            IPEdit.Text = "";
            PortEdit.Text = "";
            NVTCheckBox.Checked = false;
            TEACheckBox.Checked = false;
            DeviceTypeLabel.Text = "-";
            FirmwareLabel.Text = "0.0.0";

            // Stays disabled until OnSearch or OnError turns it back on, so a second search cannot
            // start while one is running.
            SearchButton.Enabled = false;

            StatusLabel.Text = "Searching...";
        }

        private void UdpSetup_OnSearch()
        {
            // ModulesListBox_SelectedIndexChanged takes the device index of a row from deviceIndexes.
            deviceIndexes.Clear();
            // Walks devices 0 to GetCount()-1; a count of 0 adds no rows. Devices for which
            // GetDevice returns -1 are skipped.
            for (int i = 0; i <= UdpSetup.GetCount() - 1; i++)
            {
                if (UdpSetup.GetDevice(i) != -1)
                {
                    // MAC is read just after GetDevice selected device i. The row and its index
                    // are added in the same branch, so row r matches deviceIndexes[r], provided
                    // OnSearching has already emptied the list.
                    ModulesListBox.Items.Add(UdpSetup.MAC);
                    deviceIndexes.Add(i);
                }
            }

            SearchButton.Enabled = true;

            StatusLabel.Text = "Searching DONE";
        }

        private void UdpSetup_OnError(UdpsAx.UdpsErrorT Code)
        {
            // Re-enabled on any error. Codes other than the two below leave the status text
            // unchanged.
            SearchButton.Enabled = true;
            switch (Code)
            {
                case UdpsAx.UdpsErrorT.UDPS_ERROR_SEARCH:
                    StatusLabel.Text = "Searching ERROR";
                    break;

                case UdpsAx.UdpsErrorT.UDPS_ERROR_SETUP:
                    StatusLabel.Text = "Setup ERROR";
                    break;
            }
        }

        private void ConDisconButton_Click(object sender, EventArgs e)
        {
            // Only a closed link opens. Any other status, including connecting, closes it, so the
            // "Close" label set during connecting cancels the attempt.
            if (NVT.GetStatus() == IoNvtAx.IoNvtStatusT.IONVT_STATUS_CLOSED)
            {
                // A blank IP or a port that is no number does nothing and shows no message.
                int port;
                if ((IPEdit.Text == "") || !int.TryParse(PortEdit.Text, out port)) return;
                // Every setting is copied onto NVT before Open. The checkboxes become 1 or 0, and
                // the TeaKeysEdit text is passed unchanged.
                NVT.IP = IPEdit.Text;
                NVT.Port = port;
                if (NVTCheckBox.Checked == true) NVT.Nvt = 1;
                else NVT.Nvt = 0;
                if (TEACheckBox.Checked == true) NVT.Tea = 1;
                else NVT.Tea = 0;
                NVT.TeaKeys = TeaKeysEdit.Text;
                // Success or failure is reported later through NVT_OnStatus or NVT_OnError.
                NVT.Open();
                
            }
            else
                NVT.Close();
        }

        private void SendButton_Click(object sender, EventArgs e)
        {
            // Sends the whole text at once; a failure is reported through NVT_OnError.
            NVT.WriteStr(TextToSend.Text);
        }

        private void GetSerialButton_Click(object sender, EventArgs e)
        {
            // The reply comes through NVT_OnSerial, which replaces this status text and fills the
            // combo boxes.
            NVT.GetSerial(2);
            StatusLabel.Text = "Reading settings...";
        }

        private void SetSerialButton_Click(object sender, EventArgs e)
        {
            IoNvtAx.IoNvtSerialT Settings = new IoNvtAx.IoNvtSerialT();
            // Unselected combo boxes fall back to the defaults in GUIToStruct.
            GUIToStruct(ref Settings);
            NVT.SetSerial(ref Settings, 2);
            StatusLabel.Text = "Writing settings...";
        }


        private void DataText_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Each keypress is sent immediately as a one-character string, whatever the key.
            NVT.WriteStr(e.KeyChar.ToString());
            // Replaces the character with '\0' before the text box handles it, so DataText is
            // meant to show only the text NVT_OnReceive appends.
            e.KeyChar = '\0';
        }

        private void NVT_OnStatus(string AIP, int APort, IoNvtAx.IoNvtStatusEventT AStatus)
        {
            // Used only in the connect branch.
            IoNvtAx.IoNvtSerialT Settings = new IoNvtAx.IoNvtSerialT();

            switch (AStatus)
            {
                case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECTING:
                    StatusLabel.Text = "Connecting...";
                    // A click while connecting therefore calls NVT.Close, because the status is no
                    // longer closed.
                    ConDisconButton.Text = "Close";
                    break;

                case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECT:
                    ConDisconButton.Text = "Disconnect";
                    StatusLabel.Text = "Connected";
                    // After every connect, the combo boxes either push their settings to the
                    // device or are refreshed from it. Either way, the reply arrives in
                    // NVT_OnSerial. If nothing is selected, the values written are 9600 baud, 8
                    // data bits, no parity, no handshake and 1 stop bit.
                    if (SerialPortCheckBox.Checked == true)
                    {
                        GUIToStruct(ref Settings);
                        NVT.SetSerial(ref Settings, 2);
                        StatusLabel.Text = "Writing settings...";
                    }
                    else
                    {
                        NVT.GetSerial(2);
                        StatusLabel.Text = "Reading settings...";
                    }
                    break;

                case IoNvtAx.IoNvtStatusEventT.IONVT_STATUS_EVENT_DISCONNECT:
                    ConDisconButton.Text = "Connect";
                    StatusLabel.Text = "Disconnected";
                    break;

            }
        }

        private void NVT_OnReceive(int ASize)
        {
            object AData;

            // Read fills AData with up to ASize bytes and returns the count. A count of zero or
            // less appends nothing.
            int ReadSize = NVT.Read(out AData, ASize);
            // Relies on AData being a byte array. The bytes are decoded as UTF-8 and appended to
            // the existing text.
            if (ReadSize > 0) DataText.Text = DataText.Text + Encoding.UTF8.GetString((byte[])AData);
        }

        private void NVT_OnSerial(IoNvtAx.IoNvtBaudrateT ABaudrate, IoNvtAx.IoNvtDatasizeT ADatasize, IoNvtAx.IoNvtParityT AParity, IoNvtAx.IoNvtHandshakeT AHandshake, IoNvtAx.IoNvtStopbitsT AStopbits, int ASet)
        {
            // An ASet of 1 is shown as a finished write; any other value is shown as a finished
            // read.
            if (ASet == 0x01) StatusLabel.Text = "Set settings done";
            else StatusLabel.Text = "Get settings done";

            IoNvtAx.IoNvtSerialT Settings = new IoNvtAx.IoNvtSerialT();
            Settings.Baudrate = ABaudrate;
            Settings.Datasize = ADatasize;
            Settings.Parity = AParity;
            Settings.Handshake = AHandshake;
            Settings.Stopbits = AStopbits;

            // In both cases the combo boxes end up showing the values the device reported, which
            // overwrite the user's selection.
            StructToGUI(Settings);
        }

        private void NVT_OnError(IoNvtAx.IoNvtErrorT ACode)
        {
            // Only an open failure resets the button label. The other listed codes change only the
            // status text, and unlisted codes change nothing.
            switch (ACode)
            {
                case IoNvtAx.IoNvtErrorT.IONVT_ERROR_OPEN:
                    StatusLabel.Text = "Connection error";
                    ConDisconButton.Text = "Connect";
                    break;

                case IoNvtAx.IoNvtErrorT.IONVT_ERROR_SEND:
                    StatusLabel.Text = "Send data error";
                    break;

                case IoNvtAx.IoNvtErrorT.IONVT_ERROR_SET_SERIAL:
                    StatusLabel.Text = "Set settings error";
                    break;

                case IoNvtAx.IoNvtErrorT.IONVT_ERROR_GET_SERIAL:
                    StatusLabel.Text = "Get settings error";
                    break;
            }
        }

        /// <summary>
        /// Converts each combo box position to an enum value, so positions must follow the
        /// designer's item order; for example, baud index 5 is the "9600" item. An index of -1 or
        /// any out-of-range index hits the default branch. Reordering or adding items means
        /// changing both this method and StructToGUI.
        /// </summary>
        private void GUIToStruct(ref IoNvtAx.IoNvtSerialT ASettings)
        {
            switch (BaudrateComboBox.SelectedIndex)
            {
                case 0: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_300;
                    break;

                case 1: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_600;
                    break;

                case 2: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_1200;
                    break;

                case 3: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_2400;
                    break;

                case 4: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_4800;
                    break;

                case 5: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_9600;
                    break;

                case 6: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_19200;
                    break;

                case 7: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_38400;
                    break;

                case 8: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_57600;
                    break;

                case 9: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_115200;
                    break;

                default: ASettings.Baudrate = IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_9600;
                    break;

            }

            switch (ParityComboBox.SelectedIndex)
            {
                case 0: ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_NONE;
                    break;

                case 1: ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_ODD;
                    break;

                case 2: ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_EVEN;
                    break;

                case 3: ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_MARK;
                    break;

                default: ASettings.Parity = IoNvtAx.IoNvtParityT.IONVT_PARITY_NONE;
                    break;
            }

            // "7" is item 0, so the default of 8 data bits corresponds to item 1.
            switch (DatasizeComboBox.SelectedIndex)
            {
                case 0: ASettings.Datasize = IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_7;
                    break;

                case 1: ASettings.Datasize = IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_8;
                    break;

                default: ASettings.Datasize = IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_8;
                    break;
            }

            switch (HandshakeComboBox.SelectedIndex)
            {
                case 0: ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_NONE;
                    break;

                case 1: ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_RTSCTS;
                    break;

                case 2: ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_XONXOFF;
                    break;

                default: ASettings.Handshake = IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_NONE;
                    break;
            }

            switch (StopbitsComboBox.SelectedIndex)
            {
                case 0: ASettings.Stopbits = IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_1;
                    break;

                case 1: ASettings.Stopbits = IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_2;
                    break;

                default: ASettings.Stopbits = IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_1;
                    break;
            }

        }

        /// <summary>
        /// The inverse of GUIToStruct. Values with no matching item select the same defaults
        /// GUIToStruct uses: baud index 5, parity 0, data size 1, handshake 0 and stop bits 0.
        /// </summary>
        private void StructToGUI(IoNvtAx.IoNvtSerialT ASettings)
        {
            switch (ASettings.Baudrate)
            {
                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_300:
                    BaudrateComboBox.SelectedIndex = 0;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_600:
                    BaudrateComboBox.SelectedIndex = 1;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_1200:
                    BaudrateComboBox.SelectedIndex = 2;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_2400:
                    BaudrateComboBox.SelectedIndex = 3;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_4800:
                    BaudrateComboBox.SelectedIndex = 4;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_9600:
                    BaudrateComboBox.SelectedIndex = 5;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_19200:
                    BaudrateComboBox.SelectedIndex = 6;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_38400:
                    BaudrateComboBox.SelectedIndex = 7;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_57600:
                    BaudrateComboBox.SelectedIndex = 8;
                    break;

                case IoNvtAx.IoNvtBaudrateT.IONVT_BAUDRATE_115200:
                    BaudrateComboBox.SelectedIndex = 9;
                    break;

                default: BaudrateComboBox.SelectedIndex = 5;
                    break;

            }

            switch (ASettings.Parity)
            {
                case IoNvtAx.IoNvtParityT.IONVT_PARITY_NONE:
                    ParityComboBox.SelectedIndex = 0;
                    break;

                case IoNvtAx.IoNvtParityT.IONVT_PARITY_ODD:
                    ParityComboBox.SelectedIndex = 1;
                    break;

                case IoNvtAx.IoNvtParityT.IONVT_PARITY_EVEN:
                    ParityComboBox.SelectedIndex = 2;
                    break;

                case IoNvtAx.IoNvtParityT.IONVT_PARITY_MARK:
                    ParityComboBox.SelectedIndex = 3;
                    break;

                default: ParityComboBox.SelectedIndex = 0;
                    break;
            }

            switch (ASettings.Datasize)
            {
                case IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_7:
                    DatasizeComboBox.SelectedIndex = 0;
                    break;

                case IoNvtAx.IoNvtDatasizeT.IONVT_DATASIZE_8:
                    DatasizeComboBox.SelectedIndex = 1;
                    break;

                default: DatasizeComboBox.SelectedIndex = 1;
                    break;
            }

            switch (ASettings.Handshake)
            {
                case IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_NONE:
                    HandshakeComboBox.SelectedIndex = 0;
                    break;

                case IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_RTSCTS:
                    HandshakeComboBox.SelectedIndex = 1;
                    break;

                case IoNvtAx.IoNvtHandshakeT.IONVT_HANDSHAKE_XONXOFF:
                    HandshakeComboBox.SelectedIndex = 2;
                    break;

                default: HandshakeComboBox.SelectedIndex = 0;
                    break;
            }

            switch (ASettings.Stopbits)
            {
                case IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_1:
                    StopbitsComboBox.SelectedIndex = 0;
                    break;

                case IoNvtAx.IoNvtStopbitsT.IONVT_STOPBITS_2:
                    StopbitsComboBox.SelectedIndex = 1;
                    break;

                default: StopbitsComboBox.SelectedIndex = 0;
                    break;
            }
        }

        private void DataText_TextChanged(object sender, EventArgs e)
        {

        }
    }
}
