using System;
using System.Drawing;
using System.Windows.Forms;

namespace ex503_serial_control
{
    public partial class Form1 : Form
    {
        private System.Windows.Forms.GroupBox UDPSetupGroupBox;
        private System.Windows.Forms.Label MACLabel;
        private System.Windows.Forms.TextBox PortEdit;
        private System.Windows.Forms.TextBox IPEdit;
        private System.Windows.Forms.Label PortLabel;
        private System.Windows.Forms.Label IPLabel;
        private System.Windows.Forms.ListBox ModulesListBox;
        private System.Windows.Forms.CheckBox NVTCheckBox;
        private System.Windows.Forms.Label FirmwareLabel;
        private System.Windows.Forms.Label DeviceTypeLabel;
        private System.Windows.Forms.Button SearchButton;
        private System.Windows.Forms.GroupBox ConnectionGroupBox;
        private System.Windows.Forms.Label StatusLabel;
        private System.Windows.Forms.Label StaticStatusLabel;
        private System.Windows.Forms.Button ConDisconButton;
        private System.Windows.Forms.CheckBox TEACheckBox;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox TeaKeysEdit;
        private System.Windows.Forms.CheckBox SerialPortCheckBox;
        private System.Windows.Forms.Button SendButton;
        private System.Windows.Forms.TextBox TextToSend;
        private System.Windows.Forms.TextBox DataText;
        private System.Windows.Forms.GroupBox SerialParametersGroupBox;
        private System.Windows.Forms.ComboBox StopbitsComboBox;
        private System.Windows.Forms.Button SetSerialButton;
        private System.Windows.Forms.Button GetSerialButton;
        private System.Windows.Forms.ComboBox DatasizeComboBox;
        private System.Windows.Forms.ComboBox ParityComboBox;
        private System.Windows.Forms.ComboBox HandshakeComboBox;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox BaudrateComboBox;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.Label label7;
        private UdpsAx.Udps UdpSetup;
        private IoNvtAx.IoNvt NVT;

        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;


        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.UDPSetupGroupBox = new System.Windows.Forms.GroupBox();
            this.label1 = new System.Windows.Forms.Label();
            this.TeaKeysEdit = new System.Windows.Forms.TextBox();
            this.TEACheckBox = new System.Windows.Forms.CheckBox();
            this.FirmwareLabel = new System.Windows.Forms.Label();
            this.DeviceTypeLabel = new System.Windows.Forms.Label();
            this.SearchButton = new System.Windows.Forms.Button();
            this.ModulesListBox = new System.Windows.Forms.ListBox();
            this.NVTCheckBox = new System.Windows.Forms.CheckBox();
            this.PortEdit = new System.Windows.Forms.TextBox();
            this.IPEdit = new System.Windows.Forms.TextBox();
            this.PortLabel = new System.Windows.Forms.Label();
            this.IPLabel = new System.Windows.Forms.Label();
            this.MACLabel = new System.Windows.Forms.Label();
            this.ConnectionGroupBox = new System.Windows.Forms.GroupBox();
            this.SerialPortCheckBox = new System.Windows.Forms.CheckBox();
            this.ConDisconButton = new System.Windows.Forms.Button();
            this.StatusLabel = new System.Windows.Forms.Label();
            this.StaticStatusLabel = new System.Windows.Forms.Label();
            this.SendButton = new System.Windows.Forms.Button();
            this.TextToSend = new System.Windows.Forms.TextBox();
            this.DataText = new System.Windows.Forms.TextBox();
            this.SerialParametersGroupBox = new System.Windows.Forms.GroupBox();
            this.label6 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label2 = new System.Windows.Forms.Label();
            this.BaudrateComboBox = new System.Windows.Forms.ComboBox();
            this.DatasizeComboBox = new System.Windows.Forms.ComboBox();
            this.ParityComboBox = new System.Windows.Forms.ComboBox();
            this.HandshakeComboBox = new System.Windows.Forms.ComboBox();
            this.StopbitsComboBox = new System.Windows.Forms.ComboBox();
            this.SetSerialButton = new System.Windows.Forms.Button();
            this.GetSerialButton = new System.Windows.Forms.Button();
            this.label7 = new System.Windows.Forms.Label();
            this.UDPSetupGroupBox.SuspendLayout();
            this.ConnectionGroupBox.SuspendLayout();
            this.SerialParametersGroupBox.SuspendLayout();
            this.SuspendLayout();
            // 
            // UDPSetupGroupBox
            // 
            this.UDPSetupGroupBox.Controls.Add(this.label1);
            this.UDPSetupGroupBox.Controls.Add(this.TeaKeysEdit);
            this.UDPSetupGroupBox.Controls.Add(this.TEACheckBox);
            this.UDPSetupGroupBox.Controls.Add(this.FirmwareLabel);
            this.UDPSetupGroupBox.Controls.Add(this.DeviceTypeLabel);
            this.UDPSetupGroupBox.Controls.Add(this.SearchButton);
            this.UDPSetupGroupBox.Controls.Add(this.ModulesListBox);
            this.UDPSetupGroupBox.Controls.Add(this.NVTCheckBox);
            this.UDPSetupGroupBox.Controls.Add(this.PortEdit);
            this.UDPSetupGroupBox.Controls.Add(this.IPEdit);
            this.UDPSetupGroupBox.Controls.Add(this.PortLabel);
            this.UDPSetupGroupBox.Controls.Add(this.IPLabel);
            this.UDPSetupGroupBox.Controls.Add(this.MACLabel);
            this.UDPSetupGroupBox.Location = new System.Drawing.Point(12, 12);
            this.UDPSetupGroupBox.Name = "UDPSetupGroupBox";
            this.UDPSetupGroupBox.Size = new System.Drawing.Size(350, 269);
            this.UDPSetupGroupBox.TabIndex = 0;
            this.UDPSetupGroupBox.TabStop = false;
            this.UDPSetupGroupBox.Text = "UDP setup";
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(17, 217);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(56, 13);
            this.label1.TabIndex = 16;
            this.label1.Text = "TEA keys:";
            // 
            // TeaKeysEdit
            // 
            this.TeaKeysEdit.Location = new System.Drawing.Point(79, 217);
            this.TeaKeysEdit.Name = "TeaKeysEdit";
            this.TeaKeysEdit.Size = new System.Drawing.Size(258, 20);
            this.TeaKeysEdit.TabIndex = 15;
            this.TeaKeysEdit.Text = "01020304:05060708:090A0B0C:0D0E0F10";
            // 
            // TEACheckBox
            // 
            this.TEACheckBox.AutoSize = true;
            this.TEACheckBox.Location = new System.Drawing.Point(237, 149);
            this.TEACheckBox.Name = "TEACheckBox";
            this.TEACheckBox.Size = new System.Drawing.Size(82, 17);
            this.TEACheckBox.TabIndex = 14;
            this.TEACheckBox.Text = "TEA enable";
            this.TEACheckBox.UseVisualStyleBackColor = true;
            // 
            // FirmwareLabel
            // 
            this.FirmwareLabel.AutoSize = true;
            this.FirmwareLabel.Location = new System.Drawing.Point(306, 252);
            this.FirmwareLabel.Name = "FirmwareLabel";
            this.FirmwareLabel.Size = new System.Drawing.Size(31, 13);
            this.FirmwareLabel.TabIndex = 13;
            this.FirmwareLabel.Text = "0.0.0";
            this.FirmwareLabel.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // DeviceTypeLabel
            // 
            this.DeviceTypeLabel.AutoSize = true;
            this.DeviceTypeLabel.Location = new System.Drawing.Point(17, 253);
            this.DeviceTypeLabel.Name = "DeviceTypeLabel";
            this.DeviceTypeLabel.Size = new System.Drawing.Size(10, 13);
            this.DeviceTypeLabel.TabIndex = 12;
            this.DeviceTypeLabel.Text = "-";
            // 
            // SearchButton
            // 
            this.SearchButton.Location = new System.Drawing.Point(220, 174);
            this.SearchButton.Name = "SearchButton";
            this.SearchButton.Size = new System.Drawing.Size(117, 24);
            this.SearchButton.TabIndex = 11;
            this.SearchButton.Text = "Search";
            this.SearchButton.UseVisualStyleBackColor = true;
            this.SearchButton.Click += new System.EventHandler(this.SearchButton_Click);
            // 
            // ModulesListBox
            // 
            this.ModulesListBox.FormattingEnabled = true;
            this.ModulesListBox.Location = new System.Drawing.Point(20, 51);
            this.ModulesListBox.Name = "ModulesListBox";
            this.ModulesListBox.Size = new System.Drawing.Size(186, 147);
            this.ModulesListBox.TabIndex = 10;
            this.ModulesListBox.SelectedIndexChanged += new System.EventHandler(this.ModulesListBox_SelectedIndexChanged);
            // 
            // NVTCheckBox
            // 
            this.NVTCheckBox.AutoSize = true;
            this.NVTCheckBox.Location = new System.Drawing.Point(237, 126);
            this.NVTCheckBox.Name = "NVTCheckBox";
            this.NVTCheckBox.Size = new System.Drawing.Size(83, 17);
            this.NVTCheckBox.TabIndex = 9;
            this.NVTCheckBox.Text = "NVT enable";
            this.NVTCheckBox.UseVisualStyleBackColor = true;
            // 
            // PortEdit
            // 
            this.PortEdit.Location = new System.Drawing.Point(221, 89);
            this.PortEdit.Name = "PortEdit";
            this.PortEdit.Size = new System.Drawing.Size(117, 20);
            this.PortEdit.TabIndex = 6;
            // 
            // IPEdit
            // 
            this.IPEdit.Location = new System.Drawing.Point(221, 50);
            this.IPEdit.Name = "IPEdit";
            this.IPEdit.Size = new System.Drawing.Size(117, 20);
            this.IPEdit.TabIndex = 5;
            // 
            // PortLabel
            // 
            this.PortLabel.AutoSize = true;
            this.PortLabel.Location = new System.Drawing.Point(218, 73);
            this.PortLabel.Name = "PortLabel";
            this.PortLabel.Size = new System.Drawing.Size(26, 13);
            this.PortLabel.TabIndex = 2;
            this.PortLabel.Text = "Port";
            // 
            // IPLabel
            // 
            this.IPLabel.AutoSize = true;
            this.IPLabel.Location = new System.Drawing.Point(218, 34);
            this.IPLabel.Name = "IPLabel";
            this.IPLabel.Size = new System.Drawing.Size(20, 13);
            this.IPLabel.TabIndex = 1;
            this.IPLabel.Text = "IP:";
            // 
            // MACLabel
            // 
            this.MACLabel.AutoSize = true;
            this.MACLabel.Location = new System.Drawing.Point(18, 25);
            this.MACLabel.Name = "MACLabel";
            this.MACLabel.Size = new System.Drawing.Size(92, 13);
            this.MACLabel.TabIndex = 0;
            this.MACLabel.Text = "Device\'s MAC list:";
            // 
            // ConnectionGroupBox
            // 
            this.ConnectionGroupBox.Controls.Add(this.SerialPortCheckBox);
            this.ConnectionGroupBox.Controls.Add(this.ConDisconButton);
            this.ConnectionGroupBox.Controls.Add(this.StatusLabel);
            this.ConnectionGroupBox.Controls.Add(this.StaticStatusLabel);
            this.ConnectionGroupBox.Location = new System.Drawing.Point(375, 287);
            this.ConnectionGroupBox.Name = "ConnectionGroupBox";
            this.ConnectionGroupBox.Size = new System.Drawing.Size(193, 128);
            this.ConnectionGroupBox.TabIndex = 4;
            this.ConnectionGroupBox.TabStop = false;
            this.ConnectionGroupBox.Text = "Connection";
            // 
            // SerialPortCheckBox
            // 
            this.SerialPortCheckBox.AutoSize = true;
            this.SerialPortCheckBox.Location = new System.Drawing.Point(35, 75);
            this.SerialPortCheckBox.Name = "SerialPortCheckBox";
            this.SerialPortCheckBox.Size = new System.Drawing.Size(138, 17);
            this.SerialPortCheckBox.TabIndex = 3;
            this.SerialPortCheckBox.Text = "Set serial port after con.";
            this.SerialPortCheckBox.UseVisualStyleBackColor = true;
            // 
            // ConDisconButton
            // 
            this.ConDisconButton.Location = new System.Drawing.Point(35, 98);
            this.ConDisconButton.Name = "ConDisconButton";
            this.ConDisconButton.Size = new System.Drawing.Size(138, 24);
            this.ConDisconButton.TabIndex = 2;
            this.ConDisconButton.Text = "Connect";
            this.ConDisconButton.UseVisualStyleBackColor = true;
            this.ConDisconButton.Click += new System.EventHandler(this.ConDisconButton_Click);
            // 
            // StatusLabel
            // 
            this.StatusLabel.AutoSize = true;
            this.StatusLabel.Location = new System.Drawing.Point(66, 48);
            this.StatusLabel.Name = "StatusLabel";
            this.StatusLabel.Size = new System.Drawing.Size(73, 13);
            this.StatusLabel.TabIndex = 1;
            this.StatusLabel.Text = "Disconnected";
            this.StatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // StaticStatusLabel
            // 
            this.StaticStatusLabel.AutoSize = true;
            this.StaticStatusLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(238)));
            this.StaticStatusLabel.Location = new System.Drawing.Point(77, 29);
            this.StaticStatusLabel.Name = "StaticStatusLabel";
            this.StaticStatusLabel.Size = new System.Drawing.Size(47, 13);
            this.StaticStatusLabel.TabIndex = 0;
            this.StaticStatusLabel.Text = "Status:";
            this.StaticStatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter;
            // 
            // SendButton
            // 
            this.SendButton.Location = new System.Drawing.Point(488, 421);
            this.SendButton.Name = "SendButton";
            this.SendButton.Size = new System.Drawing.Size(80, 30);
            this.SendButton.TabIndex = 5;
            this.SendButton.Text = "Send";
            this.SendButton.UseVisualStyleBackColor = true;
            this.SendButton.Click += new System.EventHandler(this.SendButton_Click);
            // 
            // TextToSend
            // 
            this.TextToSend.Location = new System.Drawing.Point(12, 431);
            this.TextToSend.Name = "TextToSend";
            this.TextToSend.Size = new System.Drawing.Size(470, 20);
            this.TextToSend.TabIndex = 6;
            this.TextToSend.Text = "Example data...";
            // 
            // DataText
            // 
            this.DataText.Location = new System.Drawing.Point(12, 307);
            this.DataText.Multiline = true;
            this.DataText.Name = "DataText";
            this.DataText.Size = new System.Drawing.Size(357, 108);
            this.DataText.TabIndex = 7;
            this.DataText.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.DataText_KeyPress);
            this.DataText.TextChanged += new System.EventHandler(this.DataText_TextChanged);
            // 
            // SerialParametersGroupBox
            // 
            this.SerialParametersGroupBox.Controls.Add(this.label6);
            this.SerialParametersGroupBox.Controls.Add(this.label5);
            this.SerialParametersGroupBox.Controls.Add(this.label4);
            this.SerialParametersGroupBox.Controls.Add(this.label3);
            this.SerialParametersGroupBox.Controls.Add(this.label2);
            this.SerialParametersGroupBox.Controls.Add(this.BaudrateComboBox);
            this.SerialParametersGroupBox.Controls.Add(this.DatasizeComboBox);
            this.SerialParametersGroupBox.Controls.Add(this.ParityComboBox);
            this.SerialParametersGroupBox.Controls.Add(this.HandshakeComboBox);
            this.SerialParametersGroupBox.Controls.Add(this.StopbitsComboBox);
            this.SerialParametersGroupBox.Controls.Add(this.SetSerialButton);
            this.SerialParametersGroupBox.Controls.Add(this.GetSerialButton);
            this.SerialParametersGroupBox.Location = new System.Drawing.Point(375, 12);
            this.SerialParametersGroupBox.Name = "SerialParametersGroupBox";
            this.SerialParametersGroupBox.Size = new System.Drawing.Size(193, 269);
            this.SerialParametersGroupBox.TabIndex = 8;
            this.SerialParametersGroupBox.TabStop = false;
            this.SerialParametersGroupBox.Text = " Serial Parameters ";
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(21, 26);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(53, 13);
            this.label6.TabIndex = 11;
            this.label6.Text = "Baudrate:";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(20, 66);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(51, 13);
            this.label5.TabIndex = 10;
            this.label5.Text = "Datasize:";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(20, 106);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(36, 13);
            this.label4.TabIndex = 9;
            this.label4.Text = "Parity:";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(20, 146);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(65, 13);
            this.label3.TabIndex = 8;
            this.label3.Text = "Handskahe:";
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(20, 186);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(48, 13);
            this.label2.TabIndex = 7;
            this.label2.Text = "Stopbits:";
            // 
            // BaudrateComboBox
            // 
            this.BaudrateComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.BaudrateComboBox.FormattingEnabled = true;
            this.BaudrateComboBox.Items.AddRange(new object[] {
            "300",
            "600",
            "1200",
            "2400",
            "4800",
            "9600",
            "19200",
            "38400",
            "57600",
            "115200"});
            this.BaudrateComboBox.Location = new System.Drawing.Point(23, 42);
            this.BaudrateComboBox.Name = "BaudrateComboBox";
            this.BaudrateComboBox.Size = new System.Drawing.Size(150, 21);
            this.BaudrateComboBox.TabIndex = 6;
            // 
            // DatasizeComboBox
            // 
            this.DatasizeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.DatasizeComboBox.FormattingEnabled = true;
            this.DatasizeComboBox.Items.AddRange(new object[] {
            "7",
            "8"});
            this.DatasizeComboBox.Location = new System.Drawing.Point(23, 82);
            this.DatasizeComboBox.Name = "DatasizeComboBox";
            this.DatasizeComboBox.Size = new System.Drawing.Size(150, 21);
            this.DatasizeComboBox.TabIndex = 5;
            // 
            // ParityComboBox
            // 
            this.ParityComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.ParityComboBox.FormattingEnabled = true;
            this.ParityComboBox.Items.AddRange(new object[] {
            "None",
            "Odd",
            "Even",
            "Mark"});
            this.ParityComboBox.Location = new System.Drawing.Point(23, 122);
            this.ParityComboBox.Name = "ParityComboBox";
            this.ParityComboBox.Size = new System.Drawing.Size(150, 21);
            this.ParityComboBox.TabIndex = 4;
            // 
            // HandshakeComboBox
            // 
            this.HandshakeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.HandshakeComboBox.FormattingEnabled = true;
            this.HandshakeComboBox.Items.AddRange(new object[] {
            "None",
            "RTS/CTS",
            "Xon/Xoff"});
            this.HandshakeComboBox.Location = new System.Drawing.Point(23, 162);
            this.HandshakeComboBox.Name = "HandshakeComboBox";
            this.HandshakeComboBox.Size = new System.Drawing.Size(150, 21);
            this.HandshakeComboBox.TabIndex = 3;
            // 
            // StopbitsComboBox
            // 
            this.StopbitsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.StopbitsComboBox.FormattingEnabled = true;
            this.StopbitsComboBox.Items.AddRange(new object[] {
            "1",
            "2"});
            this.StopbitsComboBox.Location = new System.Drawing.Point(23, 202);
            this.StopbitsComboBox.Name = "StopbitsComboBox";
            this.StopbitsComboBox.Size = new System.Drawing.Size(150, 21);
            this.StopbitsComboBox.TabIndex = 2;
            // 
            // SetSerialButton
            // 
            this.SetSerialButton.Location = new System.Drawing.Point(101, 229);
            this.SetSerialButton.Name = "SetSerialButton";
            this.SetSerialButton.Size = new System.Drawing.Size(72, 23);
            this.SetSerialButton.TabIndex = 1;
            this.SetSerialButton.Text = "Write";
            this.SetSerialButton.UseVisualStyleBackColor = true;
            this.SetSerialButton.Click += new System.EventHandler(this.SetSerialButton_Click);
            // 
            // GetSerialButton
            // 
            this.GetSerialButton.Location = new System.Drawing.Point(23, 229);
            this.GetSerialButton.Name = "GetSerialButton";
            this.GetSerialButton.Size = new System.Drawing.Size(72, 23);
            this.GetSerialButton.TabIndex = 0;
            this.GetSerialButton.Text = "Read";
            this.GetSerialButton.UseVisualStyleBackColor = true;
            this.GetSerialButton.Click += new System.EventHandler(this.GetSerialButton_Click);
            // 
            // label7
            // 
            this.label7.AutoSize = true;
            this.label7.Location = new System.Drawing.Point(9, 291);
            this.label7.Name = "label7";
            this.label7.Size = new System.Drawing.Size(108, 13);
            this.label7.TabIndex = 9;
            this.label7.Text = "Received/send data:";
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(596, 456);
            this.Controls.Add(this.label7);
            this.Controls.Add(this.SerialParametersGroupBox);
            this.Controls.Add(this.DataText);
            this.Controls.Add(this.TextToSend);
            this.Controls.Add(this.SendButton);
            this.Controls.Add(this.ConnectionGroupBox);
            this.Controls.Add(this.UDPSetupGroupBox);
            this.Name = "Form1";
            this.Text = "EX503: Control Remote Serial Port";
            this.Load += new System.EventHandler(this.Form1_Load);
            this.UDPSetupGroupBox.ResumeLayout(false);
            this.UDPSetupGroupBox.PerformLayout();
            this.ConnectionGroupBox.ResumeLayout(false);
            this.ConnectionGroupBox.PerformLayout();
            this.SerialParametersGroupBox.ResumeLayout(false);
            this.SerialParametersGroupBox.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion


    }
}
