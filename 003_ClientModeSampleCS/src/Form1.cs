/*
 * Runs a Windows Forms window that accepts network connections from I/O devices through the TWB
 * class and mirrors one selected device's ports on screen. The constructor loads the listen
 * address and port from the current user's registry and opens a listen socket. A timer then calls
 * AcceptClient, which adds each newly accepted device to ClientList and stores its handle as text
 * in a hidden third column. The same timer calls UpdateControls(true), which pushes the checkbox,
 * radio-button and slider states to the selected device and reads its inputs back. Selecting a row
 * sets m_hDev and runs UpdateControls(false), which copies every device value into the controls
 * instead; a failed call there closes that device and drops its rows. Closing the form saves the
 * settings, closes all device handles and then the listen socket.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

using Techw.IO;

namespace ClientModeSampleCS
{
    /// <summary>
    /// Holds the state shared by every handler: m_hDev is the selected device (IntPtr.Zero when
    /// none), m_ListenSocket is -1 when no listen socket is open, and the address and port are used
    /// whenever the socket is reopened.
    /// </summary>
    public class Form1 : Form
    {
        // 待ち受けIPアドレスとポート
        private string m_strLocalIP;
        /// <summary>
        /// Defaults to 50176 when the registry holds no value. The option dialog replaces it, and
        /// SaveOption writes it back when the form closes.
        /// </summary>
        private int m_LocalPort;

        // リッスンソケット
        private IntPtr m_ListenSocket;
        // 選択中のハンドル(無し:IntPtr.Zero)
        private IntPtr m_hDev;

        /// <summary>
        /// Only on explicit disposal are the container's components, such as timer1, disposed.
        /// Device handles and the listen socket are released in FormClosing, not here.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the fixed layout, and several values here are relied on by the logic. The AD
        /// progress bars have Maximum 1023, matching the shifted readings in UpdateControls. The DA
        /// track bars run 0..255, so their Value fits one byte for PortWrite. The Handle column has
        /// width 0, so the handle text is stored but not shown. timer1 is enabled here with the
        /// default interval, and PAI and P4I start checked, so both ports begin as inputs.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.DeviceNumberText = new System.Windows.Forms.TextBox();
            this.GroupBox1 = new System.Windows.Forms.GroupBox();
            this.prgrAD3 = new System.Windows.Forms.ProgressBar();
            this.prgrAD2 = new System.Windows.Forms.ProgressBar();
            this.prgrAD1 = new System.Windows.Forms.ProgressBar();
            this.prgrAD0 = new System.Windows.Forms.ProgressBar();
            this.textAD3 = new System.Windows.Forms.TextBox();
            this.textAD1 = new System.Windows.Forms.TextBox();
            this.textAD2 = new System.Windows.Forms.TextBox();
            this.textAD0 = new System.Windows.Forms.TextBox();
            this.Label3 = new System.Windows.Forms.Label();
            this.Label24 = new System.Windows.Forms.Label();
            this.Label26 = new System.Windows.Forms.Label();
            this.Label36 = new System.Windows.Forms.Label();
            this.Label38 = new System.Windows.Forms.Label();
            this.Label39 = new System.Windows.Forms.Label();
            this.Label40 = new System.Windows.Forms.Label();
            this.Label43 = new System.Windows.Forms.Label();
            this.GroupBox4 = new System.Windows.Forms.GroupBox();
            this.textDA1 = new System.Windows.Forms.TextBox();
            this.textDA0 = new System.Windows.Forms.TextBox();
            this.trackDA0 = new System.Windows.Forms.TrackBar();
            this.Label52 = new System.Windows.Forms.Label();
            this.Label53 = new System.Windows.Forms.Label();
            this.Label54 = new System.Windows.Forms.Label();
            this.Label55 = new System.Windows.Forms.Label();
            this.trackDA1 = new System.Windows.Forms.TrackBar();
            this.MessageText = new System.Windows.Forms.TextBox();
            this.Label2 = new System.Windows.Forms.Label();
            this.Label56 = new System.Windows.Forms.Label();
            this.Label1 = new System.Windows.Forms.Label();
            this.ExitBtn = new System.Windows.Forms.Button();
            this.OptionBtn = new System.Windows.Forms.Button();
            this.ClientList = new System.Windows.Forms.ListView();
            this.ColumnHeader_Number = new System.Windows.Forms.ColumnHeader();
            this.ColumnHeader_Time = new System.Windows.Forms.ColumnHeader();
            this.ColumnHeader_Handle = new System.Windows.Forms.ColumnHeader();
            this.timer1 = new System.Windows.Forms.Timer(this.components);
            this.GroupBox9 = new System.Windows.Forms.GroupBox();
            this.GroupBox2 = new System.Windows.Forms.GroupBox();
            this.PAO = new System.Windows.Forms.RadioButton();
            this.PAI = new System.Windows.Forms.RadioButton();
            this.Label25 = new System.Windows.Forms.Label();
            this.Label27 = new System.Windows.Forms.Label();
            this.Label37 = new System.Windows.Forms.Label();
            this.PA7 = new System.Windows.Forms.CheckBox();
            this.Label41 = new System.Windows.Forms.Label();
            this.PA6 = new System.Windows.Forms.CheckBox();
            this.Label42 = new System.Windows.Forms.Label();
            this.Label44 = new System.Windows.Forms.Label();
            this.PA5 = new System.Windows.Forms.CheckBox();
            this.Label45 = new System.Windows.Forms.Label();
            this.PA0 = new System.Windows.Forms.CheckBox();
            this.Label46 = new System.Windows.Forms.Label();
            this.PA1 = new System.Windows.Forms.CheckBox();
            this.PA3 = new System.Windows.Forms.CheckBox();
            this.PA4 = new System.Windows.Forms.CheckBox();
            this.PA2 = new System.Windows.Forms.CheckBox();
            this.GroupBox10 = new System.Windows.Forms.GroupBox();
            this.P4O = new System.Windows.Forms.RadioButton();
            this.P4I = new System.Windows.Forms.RadioButton();
            this.Label28 = new System.Windows.Forms.Label();
            this.Label29 = new System.Windows.Forms.Label();
            this.Label30 = new System.Windows.Forms.Label();
            this.P47 = new System.Windows.Forms.CheckBox();
            this.Label31 = new System.Windows.Forms.Label();
            this.P46 = new System.Windows.Forms.CheckBox();
            this.Label32 = new System.Windows.Forms.Label();
            this.Label33 = new System.Windows.Forms.Label();
            this.P45 = new System.Windows.Forms.CheckBox();
            this.Label34 = new System.Windows.Forms.Label();
            this.P40 = new System.Windows.Forms.CheckBox();
            this.Label35 = new System.Windows.Forms.Label();
            this.P41 = new System.Windows.Forms.CheckBox();
            this.P43 = new System.Windows.Forms.CheckBox();
            this.P44 = new System.Windows.Forms.CheckBox();
            this.P42 = new System.Windows.Forms.CheckBox();
            this.GroupBox3 = new System.Windows.Forms.GroupBox();
            this.GroupBox11 = new System.Windows.Forms.GroupBox();
            this.Label47 = new System.Windows.Forms.Label();
            this.Label48 = new System.Windows.Forms.Label();
            this.Label49 = new System.Windows.Forms.Label();
            this.POUT7 = new System.Windows.Forms.CheckBox();
            this.Label50 = new System.Windows.Forms.Label();
            this.POUT6 = new System.Windows.Forms.CheckBox();
            this.Label51 = new System.Windows.Forms.Label();
            this.Label57 = new System.Windows.Forms.Label();
            this.POUT5 = new System.Windows.Forms.CheckBox();
            this.Label58 = new System.Windows.Forms.Label();
            this.POUT0 = new System.Windows.Forms.CheckBox();
            this.Label59 = new System.Windows.Forms.Label();
            this.POUT1 = new System.Windows.Forms.CheckBox();
            this.POUT3 = new System.Windows.Forms.CheckBox();
            this.POUT4 = new System.Windows.Forms.CheckBox();
            this.POUT2 = new System.Windows.Forms.CheckBox();
            this.GroupBox8 = new System.Windows.Forms.GroupBox();
            this.GroupBox5 = new System.Windows.Forms.GroupBox();
            this.Label11 = new System.Windows.Forms.Label();
            this.Label10 = new System.Windows.Forms.Label();
            this.Label4 = new System.Windows.Forms.Label();
            this.P17 = new System.Windows.Forms.CheckBox();
            this.Label9 = new System.Windows.Forms.Label();
            this.P16 = new System.Windows.Forms.CheckBox();
            this.Label5 = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.P15 = new System.Windows.Forms.CheckBox();
            this.Label6 = new System.Windows.Forms.Label();
            this.P10 = new System.Windows.Forms.CheckBox();
            this.Label7 = new System.Windows.Forms.Label();
            this.P11 = new System.Windows.Forms.CheckBox();
            this.P13 = new System.Windows.Forms.CheckBox();
            this.P14 = new System.Windows.Forms.CheckBox();
            this.P12 = new System.Windows.Forms.CheckBox();
            this.GroupBox7 = new System.Windows.Forms.GroupBox();
            this.Label20 = new System.Windows.Forms.Label();
            this.Label21 = new System.Windows.Forms.Label();
            this.Label22 = new System.Windows.Forms.Label();
            this.Label23 = new System.Windows.Forms.Label();
            this.P51 = new System.Windows.Forms.CheckBox();
            this.P53 = new System.Windows.Forms.CheckBox();
            this.P52 = new System.Windows.Forms.CheckBox();
            this.P50 = new System.Windows.Forms.CheckBox();
            this.GroupBox6 = new System.Windows.Forms.GroupBox();
            this.Label12 = new System.Windows.Forms.Label();
            this.Label13 = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.P27 = new System.Windows.Forms.CheckBox();
            this.Label15 = new System.Windows.Forms.Label();
            this.P26 = new System.Windows.Forms.CheckBox();
            this.Label16 = new System.Windows.Forms.Label();
            this.Label17 = new System.Windows.Forms.Label();
            this.Label18 = new System.Windows.Forms.Label();
            this.P25 = new System.Windows.Forms.CheckBox();
            this.Label19 = new System.Windows.Forms.Label();
            this.P22 = new System.Windows.Forms.CheckBox();
            this.P20 = new System.Windows.Forms.CheckBox();
            this.P24 = new System.Windows.Forms.CheckBox();
            this.P23 = new System.Windows.Forms.CheckBox();
            this.P21 = new System.Windows.Forms.CheckBox();
            this.GroupBox1.SuspendLayout();
            this.GroupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.trackDA0)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.trackDA1)).BeginInit();
            this.GroupBox9.SuspendLayout();
            this.GroupBox2.SuspendLayout();
            this.GroupBox10.SuspendLayout();
            this.GroupBox3.SuspendLayout();
            this.GroupBox11.SuspendLayout();
            this.GroupBox8.SuspendLayout();
            this.GroupBox5.SuspendLayout();
            this.GroupBox7.SuspendLayout();
            this.GroupBox6.SuspendLayout();
            this.SuspendLayout();
            // 
            // DeviceNumberText
            // 
            this.DeviceNumberText.Location = new System.Drawing.Point(165, 35);
            this.DeviceNumberText.Name = "DeviceNumberText";
            this.DeviceNumberText.ReadOnly = true;
            this.DeviceNumberText.Size = new System.Drawing.Size(85, 19);
            this.DeviceNumberText.TabIndex = 29;
            this.DeviceNumberText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // GroupBox1
            // 
            this.GroupBox1.Controls.Add(this.prgrAD3);
            this.GroupBox1.Controls.Add(this.prgrAD2);
            this.GroupBox1.Controls.Add(this.prgrAD1);
            this.GroupBox1.Controls.Add(this.prgrAD0);
            this.GroupBox1.Controls.Add(this.textAD3);
            this.GroupBox1.Controls.Add(this.textAD1);
            this.GroupBox1.Controls.Add(this.textAD2);
            this.GroupBox1.Controls.Add(this.textAD0);
            this.GroupBox1.Controls.Add(this.Label3);
            this.GroupBox1.Controls.Add(this.Label24);
            this.GroupBox1.Controls.Add(this.Label26);
            this.GroupBox1.Controls.Add(this.Label36);
            this.GroupBox1.Controls.Add(this.Label38);
            this.GroupBox1.Controls.Add(this.Label39);
            this.GroupBox1.Controls.Add(this.Label40);
            this.GroupBox1.Controls.Add(this.Label43);
            this.GroupBox1.Location = new System.Drawing.Point(257, 260);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new System.Drawing.Size(530, 77);
            this.GroupBox1.TabIndex = 28;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "アナログ入力";
            // 
            // prgrAD3
            // 
            this.prgrAD3.Location = new System.Drawing.Point(301, 47);
            this.prgrAD3.Maximum = 1023;
            this.prgrAD3.Name = "prgrAD3";
            this.prgrAD3.Size = new System.Drawing.Size(156, 19);
            this.prgrAD3.Step = 1;
            this.prgrAD3.Style = System.Windows.Forms.ProgressBarStyle.Continuous;
            this.prgrAD3.TabIndex = 16;
            // 
            // prgrAD2
            // 
            this.prgrAD2.Location = new System.Drawing.Point(41, 47);
            this.prgrAD2.Maximum = 1023;
            this.prgrAD2.Name = "prgrAD2";
            this.prgrAD2.Size = new System.Drawing.Size(156, 19);
            this.prgrAD2.Step = 1;
            this.prgrAD2.Style = System.Windows.Forms.ProgressBarStyle.Continuous;
            this.prgrAD2.TabIndex = 16;
            // 
            // prgrAD1
            // 
            this.prgrAD1.Location = new System.Drawing.Point(301, 22);
            this.prgrAD1.Maximum = 1023;
            this.prgrAD1.Name = "prgrAD1";
            this.prgrAD1.Size = new System.Drawing.Size(156, 19);
            this.prgrAD1.Step = 1;
            this.prgrAD1.Style = System.Windows.Forms.ProgressBarStyle.Continuous;
            this.prgrAD1.TabIndex = 16;
            // 
            // prgrAD0
            // 
            this.prgrAD0.Location = new System.Drawing.Point(41, 22);
            this.prgrAD0.Maximum = 1023;
            this.prgrAD0.Name = "prgrAD0";
            this.prgrAD0.Size = new System.Drawing.Size(156, 19);
            this.prgrAD0.Step = 1;
            this.prgrAD0.Style = System.Windows.Forms.ProgressBarStyle.Continuous;
            this.prgrAD0.TabIndex = 16;
            // 
            // textAD3
            // 
            this.textAD3.BackColor = System.Drawing.SystemColors.Window;
            this.textAD3.Location = new System.Drawing.Point(463, 47);
            this.textAD3.Name = "textAD3";
            this.textAD3.ReadOnly = true;
            this.textAD3.Size = new System.Drawing.Size(32, 19);
            this.textAD3.TabIndex = 15;
            this.textAD3.TabStop = false;
            this.textAD3.Text = "0.00";
            this.textAD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // textAD1
            // 
            this.textAD1.BackColor = System.Drawing.SystemColors.Window;
            this.textAD1.Location = new System.Drawing.Point(463, 22);
            this.textAD1.Name = "textAD1";
            this.textAD1.ReadOnly = true;
            this.textAD1.Size = new System.Drawing.Size(32, 19);
            this.textAD1.TabIndex = 15;
            this.textAD1.TabStop = false;
            this.textAD1.Text = "0.00";
            this.textAD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // textAD2
            // 
            this.textAD2.BackColor = System.Drawing.SystemColors.Window;
            this.textAD2.Location = new System.Drawing.Point(203, 47);
            this.textAD2.Name = "textAD2";
            this.textAD2.ReadOnly = true;
            this.textAD2.Size = new System.Drawing.Size(32, 19);
            this.textAD2.TabIndex = 15;
            this.textAD2.TabStop = false;
            this.textAD2.Text = "0.00";
            this.textAD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // textAD0
            // 
            this.textAD0.BackColor = System.Drawing.SystemColors.Window;
            this.textAD0.Location = new System.Drawing.Point(203, 22);
            this.textAD0.Name = "textAD0";
            this.textAD0.ReadOnly = true;
            this.textAD0.Size = new System.Drawing.Size(32, 19);
            this.textAD0.TabIndex = 15;
            this.textAD0.TabStop = false;
            this.textAD0.Text = "0.00";
            this.textAD0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Location = new System.Drawing.Point(501, 50);
            this.Label3.Name = "Label3";
            this.Label3.Size = new System.Drawing.Size(13, 12);
            this.Label3.TabIndex = 13;
            this.Label3.Text = "V";
            // 
            // Label24
            // 
            this.Label24.AutoSize = true;
            this.Label24.Location = new System.Drawing.Point(268, 50);
            this.Label24.Name = "Label24";
            this.Label24.Size = new System.Drawing.Size(27, 12);
            this.Label24.TabIndex = 13;
            this.Label24.Text = "AD3";
            // 
            // Label26
            // 
            this.Label26.AutoSize = true;
            this.Label26.Location = new System.Drawing.Point(8, 50);
            this.Label26.Name = "Label26";
            this.Label26.Size = new System.Drawing.Size(27, 12);
            this.Label26.TabIndex = 13;
            this.Label26.Text = "AD2";
            // 
            // Label36
            // 
            this.Label36.AutoSize = true;
            this.Label36.Location = new System.Drawing.Point(268, 25);
            this.Label36.Name = "Label36";
            this.Label36.Size = new System.Drawing.Size(27, 12);
            this.Label36.TabIndex = 13;
            this.Label36.Text = "AD1";
            // 
            // Label38
            // 
            this.Label38.AutoSize = true;
            this.Label38.Location = new System.Drawing.Point(8, 25);
            this.Label38.Name = "Label38";
            this.Label38.Size = new System.Drawing.Size(27, 12);
            this.Label38.TabIndex = 13;
            this.Label38.Text = "AD0";
            // 
            // Label39
            // 
            this.Label39.AutoSize = true;
            this.Label39.Location = new System.Drawing.Point(241, 50);
            this.Label39.Name = "Label39";
            this.Label39.Size = new System.Drawing.Size(13, 12);
            this.Label39.TabIndex = 13;
            this.Label39.Text = "V";
            // 
            // Label40
            // 
            this.Label40.AutoSize = true;
            this.Label40.Location = new System.Drawing.Point(501, 25);
            this.Label40.Name = "Label40";
            this.Label40.Size = new System.Drawing.Size(13, 12);
            this.Label40.TabIndex = 13;
            this.Label40.Text = "V";
            // 
            // Label43
            // 
            this.Label43.AutoSize = true;
            this.Label43.Location = new System.Drawing.Point(241, 25);
            this.Label43.Name = "Label43";
            this.Label43.Size = new System.Drawing.Size(13, 12);
            this.Label43.TabIndex = 13;
            this.Label43.Text = "V";
            // 
            // GroupBox4
            // 
            this.GroupBox4.Controls.Add(this.textDA1);
            this.GroupBox4.Controls.Add(this.textDA0);
            this.GroupBox4.Controls.Add(this.trackDA0);
            this.GroupBox4.Controls.Add(this.Label52);
            this.GroupBox4.Controls.Add(this.Label53);
            this.GroupBox4.Controls.Add(this.Label54);
            this.GroupBox4.Controls.Add(this.Label55);
            this.GroupBox4.Controls.Add(this.trackDA1);
            this.GroupBox4.Location = new System.Drawing.Point(257, 206);
            this.GroupBox4.Name = "GroupBox4";
            this.GroupBox4.Size = new System.Drawing.Size(530, 48);
            this.GroupBox4.TabIndex = 27;
            this.GroupBox4.TabStop = false;
            this.GroupBox4.Text = "アナログ出力";
            // 
            // textDA1
            // 
            this.textDA1.BackColor = System.Drawing.SystemColors.Window;
            this.textDA1.Location = new System.Drawing.Point(463, 18);
            this.textDA1.Name = "textDA1";
            this.textDA1.ReadOnly = true;
            this.textDA1.Size = new System.Drawing.Size(32, 19);
            this.textDA1.TabIndex = 15;
            this.textDA1.TabStop = false;
            this.textDA1.Text = "0.00";
            this.textDA1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // textDA0
            // 
            this.textDA0.BackColor = System.Drawing.SystemColors.Window;
            this.textDA0.Location = new System.Drawing.Point(203, 18);
            this.textDA0.Name = "textDA0";
            this.textDA0.ReadOnly = true;
            this.textDA0.Size = new System.Drawing.Size(32, 19);
            this.textDA0.TabIndex = 15;
            this.textDA0.TabStop = false;
            this.textDA0.Text = "0.00";
            this.textDA0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
            // 
            // trackDA0
            // 
            this.trackDA0.AutoSize = false;
            this.trackDA0.Location = new System.Drawing.Point(41, 21);
            this.trackDA0.Maximum = 255;
            this.trackDA0.Name = "trackDA0";
            this.trackDA0.Size = new System.Drawing.Size(156, 19);
            this.trackDA0.TabIndex = 12;
            this.trackDA0.TickStyle = System.Windows.Forms.TickStyle.None;
            // 
            // Label52
            // 
            this.Label52.AutoSize = true;
            this.Label52.Location = new System.Drawing.Point(268, 21);
            this.Label52.Name = "Label52";
            this.Label52.Size = new System.Drawing.Size(27, 12);
            this.Label52.TabIndex = 13;
            this.Label52.Text = "DA1";
            // 
            // Label53
            // 
            this.Label53.AutoSize = true;
            this.Label53.Location = new System.Drawing.Point(503, 21);
            this.Label53.Name = "Label53";
            this.Label53.Size = new System.Drawing.Size(13, 12);
            this.Label53.TabIndex = 13;
            this.Label53.Text = "V";
            // 
            // Label54
            // 
            this.Label54.AutoSize = true;
            this.Label54.Location = new System.Drawing.Point(241, 21);
            this.Label54.Name = "Label54";
            this.Label54.Size = new System.Drawing.Size(13, 12);
            this.Label54.TabIndex = 13;
            this.Label54.Text = "V";
            // 
            // Label55
            // 
            this.Label55.AutoSize = true;
            this.Label55.Location = new System.Drawing.Point(8, 21);
            this.Label55.Name = "Label55";
            this.Label55.Size = new System.Drawing.Size(27, 12);
            this.Label55.TabIndex = 13;
            this.Label55.Text = "DA0";
            // 
            // trackDA1
            // 
            this.trackDA1.AutoSize = false;
            this.trackDA1.Location = new System.Drawing.Point(301, 21);
            this.trackDA1.Maximum = 255;
            this.trackDA1.Name = "trackDA1";
            this.trackDA1.Size = new System.Drawing.Size(156, 19);
            this.trackDA1.TabIndex = 12;
            this.trackDA1.TickStyle = System.Windows.Forms.TickStyle.None;
            // 
            // MessageText
            // 
            this.MessageText.Location = new System.Drawing.Point(256, 371);
            this.MessageText.Multiline = true;
            this.MessageText.Name = "MessageText";
            this.MessageText.ReadOnly = true;
            this.MessageText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.MessageText.Size = new System.Drawing.Size(531, 111);
            this.MessageText.TabIndex = 24;
            // 
            // Label2
            // 
            this.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.Label2.Location = new System.Drawing.Point(256, 349);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(531, 19);
            this.Label2.TabIndex = 21;
            this.Label2.Text = "メッセージ";
            this.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // Label56
            // 
            this.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.Label56.Location = new System.Drawing.Point(165, 12);
            this.Label56.Name = "Label56";
            this.Label56.Size = new System.Drawing.Size(85, 20);
            this.Label56.TabIndex = 22;
            this.Label56.Text = "選択中の装置";
            this.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // Label1
            // 
            this.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.Label1.Location = new System.Drawing.Point(12, 61);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(239, 17);
            this.Label1.TabIndex = 23;
            this.Label1.Text = "接続中のクライアント";
            this.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // ExitBtn
            // 
            this.ExitBtn.Location = new System.Drawing.Point(85, 12);
            this.ExitBtn.Name = "ExitBtn";
            this.ExitBtn.Size = new System.Drawing.Size(67, 28);
            this.ExitBtn.TabIndex = 19;
            this.ExitBtn.Text = "終了";
            this.ExitBtn.UseVisualStyleBackColor = true;
            this.ExitBtn.Click += new System.EventHandler(this.ExitBtn_Click);
            // 
            // OptionBtn
            // 
            this.OptionBtn.Location = new System.Drawing.Point(12, 12);
            this.OptionBtn.Name = "OptionBtn";
            this.OptionBtn.Size = new System.Drawing.Size(67, 28);
            this.OptionBtn.TabIndex = 20;
            this.OptionBtn.Text = "設定";
            this.OptionBtn.UseVisualStyleBackColor = true;
            this.OptionBtn.Click += new System.EventHandler(this.OptionBtn_Click);
            // 
            // ClientList
            // 
            this.ClientList.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.ColumnHeader_Number,
            this.ColumnHeader_Time,
            this.ColumnHeader_Handle});
            this.ClientList.GridLines = true;
            this.ClientList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable;
            this.ClientList.Location = new System.Drawing.Point(12, 81);
            this.ClientList.MultiSelect = false;
            this.ClientList.Name = "ClientList";
            this.ClientList.Size = new System.Drawing.Size(239, 401);
            this.ClientList.TabIndex = 18;
            this.ClientList.UseCompatibleStateImageBehavior = false;
            this.ClientList.View = System.Windows.Forms.View.Details;
            this.ClientList.SelectedIndexChanged += new System.EventHandler(this.ClientList_SelectedIndexChanged);
            this.ClientList.ColumnWidthChanging += new System.Windows.Forms.ColumnWidthChangingEventHandler(this.ClientList_ColumnWidthChanging);
            // 
            // ColumnHeader_Number
            // 
            this.ColumnHeader_Number.Text = "装置番号";
            this.ColumnHeader_Number.Width = 80;
            // 
            // ColumnHeader_Time
            // 
            this.ColumnHeader_Time.Text = "接続開始時刻";
            this.ColumnHeader_Time.Width = 130;
            // 
            // ColumnHeader_Handle
            // 
            this.ColumnHeader_Handle.Text = "Handle";
            this.ColumnHeader_Handle.Width = 0;
            // 
            // timer1
            // 
            this.timer1.Enabled = true;
            this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
            // 
            // GroupBox9
            // 
            this.GroupBox9.Controls.Add(this.GroupBox2);
            this.GroupBox9.Controls.Add(this.GroupBox10);
            this.GroupBox9.Location = new System.Drawing.Point(438, 12);
            this.GroupBox9.Name = "GroupBox9";
            this.GroupBox9.Size = new System.Drawing.Size(175, 188);
            this.GroupBox9.TabIndex = 32;
            this.GroupBox9.TabStop = false;
            this.GroupBox9.Text = "入出力ポート";
            // 
            // GroupBox2
            // 
            this.GroupBox2.Controls.Add(this.PAO);
            this.GroupBox2.Controls.Add(this.PAI);
            this.GroupBox2.Controls.Add(this.Label25);
            this.GroupBox2.Controls.Add(this.Label27);
            this.GroupBox2.Controls.Add(this.Label37);
            this.GroupBox2.Controls.Add(this.PA7);
            this.GroupBox2.Controls.Add(this.Label41);
            this.GroupBox2.Controls.Add(this.PA6);
            this.GroupBox2.Controls.Add(this.Label42);
            this.GroupBox2.Controls.Add(this.Label44);
            this.GroupBox2.Controls.Add(this.PA5);
            this.GroupBox2.Controls.Add(this.Label45);
            this.GroupBox2.Controls.Add(this.PA0);
            this.GroupBox2.Controls.Add(this.Label46);
            this.GroupBox2.Controls.Add(this.PA1);
            this.GroupBox2.Controls.Add(this.PA3);
            this.GroupBox2.Controls.Add(this.PA4);
            this.GroupBox2.Controls.Add(this.PA2);
            this.GroupBox2.Location = new System.Drawing.Point(6, 103);
            this.GroupBox2.Name = "GroupBox2";
            this.GroupBox2.Size = new System.Drawing.Size(161, 76);
            this.GroupBox2.TabIndex = 8;
            this.GroupBox2.TabStop = false;
            this.GroupBox2.Text = "PA";
            // 
            // PAO
            // 
            this.PAO.AutoSize = true;
            this.PAO.Location = new System.Drawing.Point(64, 18);
            this.PAO.Name = "PAO";
            this.PAO.Size = new System.Drawing.Size(47, 16);
            this.PAO.TabIndex = 1;
            this.PAO.Text = "出力";
            this.PAO.UseVisualStyleBackColor = true;
            // 
            // PAI
            // 
            this.PAI.AutoSize = true;
            this.PAI.Checked = true;
            this.PAI.Location = new System.Drawing.Point(11, 18);
            this.PAI.Name = "PAI";
            this.PAI.Size = new System.Drawing.Size(47, 16);
            this.PAI.TabIndex = 0;
            this.PAI.TabStop = true;
            this.PAI.Text = "入力";
            this.PAI.UseVisualStyleBackColor = true;
            // 
            // Label25
            // 
            this.Label25.AutoSize = true;
            this.Label25.Location = new System.Drawing.Point(121, 39);
            this.Label25.Name = "Label25";
            this.Label25.Size = new System.Drawing.Size(11, 12);
            this.Label25.TabIndex = 9;
            this.Label25.Text = "1";
            // 
            // Label27
            // 
            this.Label27.AutoSize = true;
            this.Label27.Location = new System.Drawing.Point(103, 39);
            this.Label27.Name = "Label27";
            this.Label27.Size = new System.Drawing.Size(11, 12);
            this.Label27.TabIndex = 9;
            this.Label27.Text = "2";
            // 
            // Label37
            // 
            this.Label37.AutoSize = true;
            this.Label37.Location = new System.Drawing.Point(139, 39);
            this.Label37.Name = "Label37";
            this.Label37.Size = new System.Drawing.Size(11, 12);
            this.Label37.TabIndex = 9;
            this.Label37.Text = "0";
            // 
            // PA7
            // 
            this.PA7.AutoSize = true;
            this.PA7.Location = new System.Drawing.Point(11, 54);
            this.PA7.Name = "PA7";
            this.PA7.Size = new System.Drawing.Size(15, 14);
            this.PA7.TabIndex = 0;
            this.PA7.UseVisualStyleBackColor = true;
            // 
            // Label41
            // 
            this.Label41.AutoSize = true;
            this.Label41.Location = new System.Drawing.Point(85, 39);
            this.Label41.Name = "Label41";
            this.Label41.Size = new System.Drawing.Size(11, 12);
            this.Label41.TabIndex = 9;
            this.Label41.Text = "3";
            // 
            // PA6
            // 
            this.PA6.AutoSize = true;
            this.PA6.Location = new System.Drawing.Point(29, 54);
            this.PA6.Name = "PA6";
            this.PA6.Size = new System.Drawing.Size(15, 14);
            this.PA6.TabIndex = 1;
            this.PA6.UseVisualStyleBackColor = true;
            // 
            // Label42
            // 
            this.Label42.AutoSize = true;
            this.Label42.Location = new System.Drawing.Point(13, 39);
            this.Label42.Name = "Label42";
            this.Label42.Size = new System.Drawing.Size(11, 12);
            this.Label42.TabIndex = 9;
            this.Label42.Text = "7";
            // 
            // Label44
            // 
            this.Label44.AutoSize = true;
            this.Label44.Location = new System.Drawing.Point(67, 39);
            this.Label44.Name = "Label44";
            this.Label44.Size = new System.Drawing.Size(11, 12);
            this.Label44.TabIndex = 9;
            this.Label44.Text = "4";
            // 
            // PA5
            // 
            this.PA5.AutoSize = true;
            this.PA5.Location = new System.Drawing.Point(47, 54);
            this.PA5.Name = "PA5";
            this.PA5.Size = new System.Drawing.Size(15, 14);
            this.PA5.TabIndex = 2;
            this.PA5.UseVisualStyleBackColor = true;
            // 
            // Label45
            // 
            this.Label45.AutoSize = true;
            this.Label45.Location = new System.Drawing.Point(31, 39);
            this.Label45.Name = "Label45";
            this.Label45.Size = new System.Drawing.Size(11, 12);
            this.Label45.TabIndex = 9;
            this.Label45.Text = "6";
            // 
            // PA0
            // 
            this.PA0.AutoSize = true;
            this.PA0.Location = new System.Drawing.Point(137, 54);
            this.PA0.Name = "PA0";
            this.PA0.Size = new System.Drawing.Size(15, 14);
            this.PA0.TabIndex = 7;
            this.PA0.UseVisualStyleBackColor = true;
            // 
            // Label46
            // 
            this.Label46.AutoSize = true;
            this.Label46.Location = new System.Drawing.Point(49, 39);
            this.Label46.Name = "Label46";
            this.Label46.Size = new System.Drawing.Size(11, 12);
            this.Label46.TabIndex = 9;
            this.Label46.Text = "5";
            // 
            // PA1
            // 
            this.PA1.AutoSize = true;
            this.PA1.Location = new System.Drawing.Point(119, 54);
            this.PA1.Name = "PA1";
            this.PA1.Size = new System.Drawing.Size(15, 14);
            this.PA1.TabIndex = 6;
            this.PA1.UseVisualStyleBackColor = true;
            // 
            // PA3
            // 
            this.PA3.AutoSize = true;
            this.PA3.Location = new System.Drawing.Point(83, 54);
            this.PA3.Name = "PA3";
            this.PA3.Size = new System.Drawing.Size(15, 14);
            this.PA3.TabIndex = 4;
            this.PA3.UseVisualStyleBackColor = true;
            // 
            // PA4
            // 
            this.PA4.AutoSize = true;
            this.PA4.Location = new System.Drawing.Point(65, 54);
            this.PA4.Name = "PA4";
            this.PA4.Size = new System.Drawing.Size(15, 14);
            this.PA4.TabIndex = 3;
            this.PA4.UseVisualStyleBackColor = true;
            // 
            // PA2
            // 
            this.PA2.AutoSize = true;
            this.PA2.Location = new System.Drawing.Point(101, 54);
            this.PA2.Name = "PA2";
            this.PA2.Size = new System.Drawing.Size(15, 14);
            this.PA2.TabIndex = 5;
            this.PA2.UseVisualStyleBackColor = true;
            // 
            // GroupBox10
            // 
            this.GroupBox10.Controls.Add(this.P4O);
            this.GroupBox10.Controls.Add(this.P4I);
            this.GroupBox10.Controls.Add(this.Label28);
            this.GroupBox10.Controls.Add(this.Label29);
            this.GroupBox10.Controls.Add(this.Label30);
            this.GroupBox10.Controls.Add(this.P47);
            this.GroupBox10.Controls.Add(this.Label31);
            this.GroupBox10.Controls.Add(this.P46);
            this.GroupBox10.Controls.Add(this.Label32);
            this.GroupBox10.Controls.Add(this.Label33);
            this.GroupBox10.Controls.Add(this.P45);
            this.GroupBox10.Controls.Add(this.Label34);
            this.GroupBox10.Controls.Add(this.P40);
            this.GroupBox10.Controls.Add(this.Label35);
            this.GroupBox10.Controls.Add(this.P41);
            this.GroupBox10.Controls.Add(this.P43);
            this.GroupBox10.Controls.Add(this.P44);
            this.GroupBox10.Controls.Add(this.P42);
            this.GroupBox10.Location = new System.Drawing.Point(6, 17);
            this.GroupBox10.Name = "GroupBox10";
            this.GroupBox10.Size = new System.Drawing.Size(161, 76);
            this.GroupBox10.TabIndex = 8;
            this.GroupBox10.TabStop = false;
            this.GroupBox10.Text = "P4";
            // 
            // P4O
            // 
            this.P4O.AutoSize = true;
            this.P4O.Location = new System.Drawing.Point(64, 18);
            this.P4O.Name = "P4O";
            this.P4O.Size = new System.Drawing.Size(47, 16);
            this.P4O.TabIndex = 1;
            this.P4O.Text = "出力";
            this.P4O.UseVisualStyleBackColor = true;
            // 
            // P4I
            // 
            this.P4I.AutoSize = true;
            this.P4I.Checked = true;
            this.P4I.Location = new System.Drawing.Point(11, 18);
            this.P4I.Name = "P4I";
            this.P4I.Size = new System.Drawing.Size(47, 16);
            this.P4I.TabIndex = 0;
            this.P4I.TabStop = true;
            this.P4I.Text = "入力";
            this.P4I.UseVisualStyleBackColor = true;
            // 
            // Label28
            // 
            this.Label28.AutoSize = true;
            this.Label28.Location = new System.Drawing.Point(121, 39);
            this.Label28.Name = "Label28";
            this.Label28.Size = new System.Drawing.Size(11, 12);
            this.Label28.TabIndex = 9;
            this.Label28.Text = "1";
            // 
            // Label29
            // 
            this.Label29.AutoSize = true;
            this.Label29.Location = new System.Drawing.Point(103, 39);
            this.Label29.Name = "Label29";
            this.Label29.Size = new System.Drawing.Size(11, 12);
            this.Label29.TabIndex = 9;
            this.Label29.Text = "2";
            // 
            // Label30
            // 
            this.Label30.AutoSize = true;
            this.Label30.Location = new System.Drawing.Point(139, 39);
            this.Label30.Name = "Label30";
            this.Label30.Size = new System.Drawing.Size(11, 12);
            this.Label30.TabIndex = 9;
            this.Label30.Text = "0";
            // 
            // P47
            // 
            this.P47.AutoSize = true;
            this.P47.Location = new System.Drawing.Point(11, 54);
            this.P47.Name = "P47";
            this.P47.Size = new System.Drawing.Size(15, 14);
            this.P47.TabIndex = 0;
            this.P47.UseVisualStyleBackColor = true;
            // 
            // Label31
            // 
            this.Label31.AutoSize = true;
            this.Label31.Location = new System.Drawing.Point(85, 39);
            this.Label31.Name = "Label31";
            this.Label31.Size = new System.Drawing.Size(11, 12);
            this.Label31.TabIndex = 9;
            this.Label31.Text = "3";
            // 
            // P46
            // 
            this.P46.AutoSize = true;
            this.P46.Location = new System.Drawing.Point(29, 54);
            this.P46.Name = "P46";
            this.P46.Size = new System.Drawing.Size(15, 14);
            this.P46.TabIndex = 1;
            this.P46.UseVisualStyleBackColor = true;
            // 
            // Label32
            // 
            this.Label32.AutoSize = true;
            this.Label32.Location = new System.Drawing.Point(13, 39);
            this.Label32.Name = "Label32";
            this.Label32.Size = new System.Drawing.Size(11, 12);
            this.Label32.TabIndex = 9;
            this.Label32.Text = "7";
            // 
            // Label33
            // 
            this.Label33.AutoSize = true;
            this.Label33.Location = new System.Drawing.Point(67, 39);
            this.Label33.Name = "Label33";
            this.Label33.Size = new System.Drawing.Size(11, 12);
            this.Label33.TabIndex = 9;
            this.Label33.Text = "4";
            // 
            // P45
            // 
            this.P45.AutoSize = true;
            this.P45.Location = new System.Drawing.Point(47, 54);
            this.P45.Name = "P45";
            this.P45.Size = new System.Drawing.Size(15, 14);
            this.P45.TabIndex = 2;
            this.P45.UseVisualStyleBackColor = true;
            // 
            // Label34
            // 
            this.Label34.AutoSize = true;
            this.Label34.Location = new System.Drawing.Point(31, 39);
            this.Label34.Name = "Label34";
            this.Label34.Size = new System.Drawing.Size(11, 12);
            this.Label34.TabIndex = 9;
            this.Label34.Text = "6";
            // 
            // P40
            // 
            this.P40.AutoSize = true;
            this.P40.Location = new System.Drawing.Point(137, 54);
            this.P40.Name = "P40";
            this.P40.Size = new System.Drawing.Size(15, 14);
            this.P40.TabIndex = 7;
            this.P40.UseVisualStyleBackColor = true;
            // 
            // Label35
            // 
            this.Label35.AutoSize = true;
            this.Label35.Location = new System.Drawing.Point(49, 39);
            this.Label35.Name = "Label35";
            this.Label35.Size = new System.Drawing.Size(11, 12);
            this.Label35.TabIndex = 9;
            this.Label35.Text = "5";
            // 
            // P41
            // 
            this.P41.AutoSize = true;
            this.P41.Location = new System.Drawing.Point(119, 54);
            this.P41.Name = "P41";
            this.P41.Size = new System.Drawing.Size(15, 14);
            this.P41.TabIndex = 6;
            this.P41.UseVisualStyleBackColor = true;
            // 
            // P43
            // 
            this.P43.AutoSize = true;
            this.P43.Location = new System.Drawing.Point(83, 54);
            this.P43.Name = "P43";
            this.P43.Size = new System.Drawing.Size(15, 14);
            this.P43.TabIndex = 4;
            this.P43.UseVisualStyleBackColor = true;
            // 
            // P44
            // 
            this.P44.AutoSize = true;
            this.P44.Location = new System.Drawing.Point(65, 54);
            this.P44.Name = "P44";
            this.P44.Size = new System.Drawing.Size(15, 14);
            this.P44.TabIndex = 3;
            this.P44.UseVisualStyleBackColor = true;
            // 
            // P42
            // 
            this.P42.AutoSize = true;
            this.P42.Location = new System.Drawing.Point(101, 54);
            this.P42.Name = "P42";
            this.P42.Size = new System.Drawing.Size(15, 14);
            this.P42.TabIndex = 5;
            this.P42.UseVisualStyleBackColor = true;
            // 
            // GroupBox3
            // 
            this.GroupBox3.Controls.Add(this.GroupBox11);
            this.GroupBox3.Location = new System.Drawing.Point(619, 12);
            this.GroupBox3.Name = "GroupBox3";
            this.GroupBox3.Size = new System.Drawing.Size(175, 76);
            this.GroupBox3.TabIndex = 31;
            this.GroupBox3.TabStop = false;
            this.GroupBox3.Text = "出力ポート";
            // 
            // GroupBox11
            // 
            this.GroupBox11.Controls.Add(this.Label47);
            this.GroupBox11.Controls.Add(this.Label48);
            this.GroupBox11.Controls.Add(this.Label49);
            this.GroupBox11.Controls.Add(this.POUT7);
            this.GroupBox11.Controls.Add(this.Label50);
            this.GroupBox11.Controls.Add(this.POUT6);
            this.GroupBox11.Controls.Add(this.Label51);
            this.GroupBox11.Controls.Add(this.Label57);
            this.GroupBox11.Controls.Add(this.POUT5);
            this.GroupBox11.Controls.Add(this.Label58);
            this.GroupBox11.Controls.Add(this.POUT0);
            this.GroupBox11.Controls.Add(this.Label59);
            this.GroupBox11.Controls.Add(this.POUT1);
            this.GroupBox11.Controls.Add(this.POUT3);
            this.GroupBox11.Controls.Add(this.POUT4);
            this.GroupBox11.Controls.Add(this.POUT2);
            this.GroupBox11.Location = new System.Drawing.Point(6, 17);
            this.GroupBox11.Name = "GroupBox11";
            this.GroupBox11.Size = new System.Drawing.Size(161, 50);
            this.GroupBox11.TabIndex = 8;
            this.GroupBox11.TabStop = false;
            this.GroupBox11.Text = "POUT";
            // 
            // Label47
            // 
            this.Label47.AutoSize = true;
            this.Label47.Location = new System.Drawing.Point(121, 15);
            this.Label47.Name = "Label47";
            this.Label47.Size = new System.Drawing.Size(11, 12);
            this.Label47.TabIndex = 9;
            this.Label47.Text = "1";
            // 
            // Label48
            // 
            this.Label48.AutoSize = true;
            this.Label48.Location = new System.Drawing.Point(103, 15);
            this.Label48.Name = "Label48";
            this.Label48.Size = new System.Drawing.Size(11, 12);
            this.Label48.TabIndex = 9;
            this.Label48.Text = "2";
            // 
            // Label49
            // 
            this.Label49.AutoSize = true;
            this.Label49.Location = new System.Drawing.Point(139, 15);
            this.Label49.Name = "Label49";
            this.Label49.Size = new System.Drawing.Size(11, 12);
            this.Label49.TabIndex = 9;
            this.Label49.Text = "0";
            // 
            // POUT7
            // 
            this.POUT7.AutoSize = true;
            this.POUT7.Location = new System.Drawing.Point(11, 30);
            this.POUT7.Name = "POUT7";
            this.POUT7.Size = new System.Drawing.Size(15, 14);
            this.POUT7.TabIndex = 7;
            this.POUT7.TabStop = false;
            this.POUT7.UseVisualStyleBackColor = true;
            // 
            // Label50
            // 
            this.Label50.AutoSize = true;
            this.Label50.Location = new System.Drawing.Point(85, 15);
            this.Label50.Name = "Label50";
            this.Label50.Size = new System.Drawing.Size(11, 12);
            this.Label50.TabIndex = 9;
            this.Label50.Text = "3";
            // 
            // POUT6
            // 
            this.POUT6.AutoSize = true;
            this.POUT6.Location = new System.Drawing.Point(29, 30);
            this.POUT6.Name = "POUT6";
            this.POUT6.Size = new System.Drawing.Size(15, 14);
            this.POUT6.TabIndex = 7;
            this.POUT6.TabStop = false;
            this.POUT6.UseVisualStyleBackColor = true;
            // 
            // Label51
            // 
            this.Label51.AutoSize = true;
            this.Label51.Location = new System.Drawing.Point(13, 15);
            this.Label51.Name = "Label51";
            this.Label51.Size = new System.Drawing.Size(11, 12);
            this.Label51.TabIndex = 9;
            this.Label51.Text = "7";
            // 
            // Label57
            // 
            this.Label57.AutoSize = true;
            this.Label57.Location = new System.Drawing.Point(67, 15);
            this.Label57.Name = "Label57";
            this.Label57.Size = new System.Drawing.Size(11, 12);
            this.Label57.TabIndex = 9;
            this.Label57.Text = "4";
            // 
            // POUT5
            // 
            this.POUT5.AutoSize = true;
            this.POUT5.Location = new System.Drawing.Point(47, 30);
            this.POUT5.Name = "POUT5";
            this.POUT5.Size = new System.Drawing.Size(15, 14);
            this.POUT5.TabIndex = 7;
            this.POUT5.TabStop = false;
            this.POUT5.UseVisualStyleBackColor = true;
            // 
            // Label58
            // 
            this.Label58.AutoSize = true;
            this.Label58.Location = new System.Drawing.Point(31, 15);
            this.Label58.Name = "Label58";
            this.Label58.Size = new System.Drawing.Size(11, 12);
            this.Label58.TabIndex = 9;
            this.Label58.Text = "6";
            // 
            // POUT0
            // 
            this.POUT0.AutoSize = true;
            this.POUT0.Location = new System.Drawing.Point(137, 30);
            this.POUT0.Name = "POUT0";
            this.POUT0.Size = new System.Drawing.Size(15, 14);
            this.POUT0.TabIndex = 7;
            this.POUT0.TabStop = false;
            this.POUT0.UseVisualStyleBackColor = true;
            // 
            // Label59
            // 
            this.Label59.AutoSize = true;
            this.Label59.Location = new System.Drawing.Point(49, 15);
            this.Label59.Name = "Label59";
            this.Label59.Size = new System.Drawing.Size(11, 12);
            this.Label59.TabIndex = 9;
            this.Label59.Text = "5";
            // 
            // POUT1
            // 
            this.POUT1.AutoSize = true;
            this.POUT1.Location = new System.Drawing.Point(119, 30);
            this.POUT1.Name = "POUT1";
            this.POUT1.Size = new System.Drawing.Size(15, 14);
            this.POUT1.TabIndex = 7;
            this.POUT1.TabStop = false;
            this.POUT1.UseVisualStyleBackColor = true;
            // 
            // POUT3
            // 
            this.POUT3.AutoSize = true;
            this.POUT3.Location = new System.Drawing.Point(83, 30);
            this.POUT3.Name = "POUT3";
            this.POUT3.Size = new System.Drawing.Size(15, 14);
            this.POUT3.TabIndex = 7;
            this.POUT3.TabStop = false;
            this.POUT3.UseVisualStyleBackColor = true;
            // 
            // POUT4
            // 
            this.POUT4.AutoSize = true;
            this.POUT4.Location = new System.Drawing.Point(65, 30);
            this.POUT4.Name = "POUT4";
            this.POUT4.Size = new System.Drawing.Size(15, 14);
            this.POUT4.TabIndex = 7;
            this.POUT4.TabStop = false;
            this.POUT4.UseVisualStyleBackColor = true;
            // 
            // POUT2
            // 
            this.POUT2.AutoSize = true;
            this.POUT2.Location = new System.Drawing.Point(101, 30);
            this.POUT2.Name = "POUT2";
            this.POUT2.Size = new System.Drawing.Size(15, 14);
            this.POUT2.TabIndex = 7;
            this.POUT2.TabStop = false;
            this.POUT2.UseVisualStyleBackColor = true;
            // 
            // GroupBox8
            // 
            this.GroupBox8.Controls.Add(this.GroupBox5);
            this.GroupBox8.Controls.Add(this.GroupBox7);
            this.GroupBox8.Controls.Add(this.GroupBox6);
            this.GroupBox8.Location = new System.Drawing.Point(257, 12);
            this.GroupBox8.Name = "GroupBox8";
            this.GroupBox8.Size = new System.Drawing.Size(175, 188);
            this.GroupBox8.TabIndex = 30;
            this.GroupBox8.TabStop = false;
            this.GroupBox8.Text = "入力ポート";
            // 
            // GroupBox5
            // 
            this.GroupBox5.Controls.Add(this.Label11);
            this.GroupBox5.Controls.Add(this.Label10);
            this.GroupBox5.Controls.Add(this.Label4);
            this.GroupBox5.Controls.Add(this.P17);
            this.GroupBox5.Controls.Add(this.Label9);
            this.GroupBox5.Controls.Add(this.P16);
            this.GroupBox5.Controls.Add(this.Label5);
            this.GroupBox5.Controls.Add(this.Label8);
            this.GroupBox5.Controls.Add(this.P15);
            this.GroupBox5.Controls.Add(this.Label6);
            this.GroupBox5.Controls.Add(this.P10);
            this.GroupBox5.Controls.Add(this.Label7);
            this.GroupBox5.Controls.Add(this.P11);
            this.GroupBox5.Controls.Add(this.P13);
            this.GroupBox5.Controls.Add(this.P14);
            this.GroupBox5.Controls.Add(this.P12);
            this.GroupBox5.Location = new System.Drawing.Point(6, 17);
            this.GroupBox5.Name = "GroupBox5";
            this.GroupBox5.Size = new System.Drawing.Size(161, 50);
            this.GroupBox5.TabIndex = 8;
            this.GroupBox5.TabStop = false;
            this.GroupBox5.Text = "P1";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Location = new System.Drawing.Point(121, 15);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(11, 12);
            this.Label11.TabIndex = 9;
            this.Label11.Text = "1";
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.Location = new System.Drawing.Point(103, 15);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(11, 12);
            this.Label10.TabIndex = 9;
            this.Label10.Text = "2";
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Location = new System.Drawing.Point(139, 15);
            this.Label4.Name = "Label4";
            this.Label4.Size = new System.Drawing.Size(11, 12);
            this.Label4.TabIndex = 9;
            this.Label4.Text = "0";
            // 
            // P17
            // 
            this.P17.AutoSize = true;
            this.P17.Location = new System.Drawing.Point(11, 30);
            this.P17.Name = "P17";
            this.P17.Size = new System.Drawing.Size(15, 14);
            this.P17.TabIndex = 7;
            this.P17.TabStop = false;
            this.P17.UseVisualStyleBackColor = true;
            // 
            // Label9
            // 
            this.Label9.AutoSize = true;
            this.Label9.Location = new System.Drawing.Point(85, 15);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(11, 12);
            this.Label9.TabIndex = 9;
            this.Label9.Text = "3";
            // 
            // P16
            // 
            this.P16.AutoSize = true;
            this.P16.Location = new System.Drawing.Point(29, 30);
            this.P16.Name = "P16";
            this.P16.Size = new System.Drawing.Size(15, 14);
            this.P16.TabIndex = 7;
            this.P16.TabStop = false;
            this.P16.UseVisualStyleBackColor = true;
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Location = new System.Drawing.Point(13, 15);
            this.Label5.Name = "Label5";
            this.Label5.Size = new System.Drawing.Size(11, 12);
            this.Label5.TabIndex = 9;
            this.Label5.Text = "7";
            // 
            // Label8
            // 
            this.Label8.AutoSize = true;
            this.Label8.Location = new System.Drawing.Point(67, 15);
            this.Label8.Name = "Label8";
            this.Label8.Size = new System.Drawing.Size(11, 12);
            this.Label8.TabIndex = 9;
            this.Label8.Text = "4";
            // 
            // P15
            // 
            this.P15.AutoSize = true;
            this.P15.Location = new System.Drawing.Point(47, 30);
            this.P15.Name = "P15";
            this.P15.Size = new System.Drawing.Size(15, 14);
            this.P15.TabIndex = 7;
            this.P15.TabStop = false;
            this.P15.UseVisualStyleBackColor = true;
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Location = new System.Drawing.Point(31, 15);
            this.Label6.Name = "Label6";
            this.Label6.Size = new System.Drawing.Size(11, 12);
            this.Label6.TabIndex = 9;
            this.Label6.Text = "6";
            // 
            // P10
            // 
            this.P10.AutoSize = true;
            this.P10.Location = new System.Drawing.Point(137, 30);
            this.P10.Name = "P10";
            this.P10.Size = new System.Drawing.Size(15, 14);
            this.P10.TabIndex = 7;
            this.P10.TabStop = false;
            this.P10.UseVisualStyleBackColor = true;
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.Location = new System.Drawing.Point(49, 15);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(11, 12);
            this.Label7.TabIndex = 9;
            this.Label7.Text = "5";
            // 
            // P11
            // 
            this.P11.AutoSize = true;
            this.P11.Location = new System.Drawing.Point(119, 30);
            this.P11.Name = "P11";
            this.P11.Size = new System.Drawing.Size(15, 14);
            this.P11.TabIndex = 7;
            this.P11.TabStop = false;
            this.P11.UseVisualStyleBackColor = true;
            // 
            // P13
            // 
            this.P13.AutoSize = true;
            this.P13.Location = new System.Drawing.Point(83, 30);
            this.P13.Name = "P13";
            this.P13.Size = new System.Drawing.Size(15, 14);
            this.P13.TabIndex = 7;
            this.P13.TabStop = false;
            this.P13.UseVisualStyleBackColor = true;
            // 
            // P14
            // 
            this.P14.AutoSize = true;
            this.P14.Location = new System.Drawing.Point(65, 30);
            this.P14.Name = "P14";
            this.P14.Size = new System.Drawing.Size(15, 14);
            this.P14.TabIndex = 7;
            this.P14.TabStop = false;
            this.P14.UseVisualStyleBackColor = true;
            // 
            // P12
            // 
            this.P12.AutoSize = true;
            this.P12.Location = new System.Drawing.Point(101, 30);
            this.P12.Name = "P12";
            this.P12.Size = new System.Drawing.Size(15, 14);
            this.P12.TabIndex = 7;
            this.P12.TabStop = false;
            this.P12.UseVisualStyleBackColor = true;
            // 
            // GroupBox7
            // 
            this.GroupBox7.Controls.Add(this.Label20);
            this.GroupBox7.Controls.Add(this.Label21);
            this.GroupBox7.Controls.Add(this.Label22);
            this.GroupBox7.Controls.Add(this.Label23);
            this.GroupBox7.Controls.Add(this.P51);
            this.GroupBox7.Controls.Add(this.P53);
            this.GroupBox7.Controls.Add(this.P52);
            this.GroupBox7.Controls.Add(this.P50);
            this.GroupBox7.Location = new System.Drawing.Point(6, 129);
            this.GroupBox7.Name = "GroupBox7";
            this.GroupBox7.Size = new System.Drawing.Size(161, 50);
            this.GroupBox7.TabIndex = 8;
            this.GroupBox7.TabStop = false;
            this.GroupBox7.Text = "P5";
            // 
            // Label20
            // 
            this.Label20.AutoSize = true;
            this.Label20.Location = new System.Drawing.Point(121, 15);
            this.Label20.Name = "Label20";
            this.Label20.Size = new System.Drawing.Size(11, 12);
            this.Label20.TabIndex = 9;
            this.Label20.Text = "1";
            // 
            // Label21
            // 
            this.Label21.AutoSize = true;
            this.Label21.Location = new System.Drawing.Point(103, 15);
            this.Label21.Name = "Label21";
            this.Label21.Size = new System.Drawing.Size(11, 12);
            this.Label21.TabIndex = 9;
            this.Label21.Text = "2";
            // 
            // Label22
            // 
            this.Label22.AutoSize = true;
            this.Label22.Location = new System.Drawing.Point(139, 15);
            this.Label22.Name = "Label22";
            this.Label22.Size = new System.Drawing.Size(11, 12);
            this.Label22.TabIndex = 9;
            this.Label22.Text = "0";
            // 
            // Label23
            // 
            this.Label23.AutoSize = true;
            this.Label23.Location = new System.Drawing.Point(85, 15);
            this.Label23.Name = "Label23";
            this.Label23.Size = new System.Drawing.Size(11, 12);
            this.Label23.TabIndex = 9;
            this.Label23.Text = "3";
            // 
            // P51
            // 
            this.P51.AutoSize = true;
            this.P51.Location = new System.Drawing.Point(119, 30);
            this.P51.Name = "P51";
            this.P51.Size = new System.Drawing.Size(15, 14);
            this.P51.TabIndex = 7;
            this.P51.TabStop = false;
            this.P51.UseVisualStyleBackColor = true;
            // 
            // P53
            // 
            this.P53.AutoSize = true;
            this.P53.Location = new System.Drawing.Point(83, 30);
            this.P53.Name = "P53";
            this.P53.Size = new System.Drawing.Size(15, 14);
            this.P53.TabIndex = 7;
            this.P53.TabStop = false;
            this.P53.UseVisualStyleBackColor = true;
            // 
            // P52
            // 
            this.P52.AutoSize = true;
            this.P52.Location = new System.Drawing.Point(101, 30);
            this.P52.Name = "P52";
            this.P52.Size = new System.Drawing.Size(15, 14);
            this.P52.TabIndex = 7;
            this.P52.TabStop = false;
            this.P52.UseVisualStyleBackColor = true;
            // 
            // P50
            // 
            this.P50.AutoSize = true;
            this.P50.Location = new System.Drawing.Point(137, 30);
            this.P50.Name = "P50";
            this.P50.Size = new System.Drawing.Size(15, 14);
            this.P50.TabIndex = 7;
            this.P50.TabStop = false;
            this.P50.UseVisualStyleBackColor = true;
            // 
            // GroupBox6
            // 
            this.GroupBox6.Controls.Add(this.Label12);
            this.GroupBox6.Controls.Add(this.Label13);
            this.GroupBox6.Controls.Add(this.Label14);
            this.GroupBox6.Controls.Add(this.P27);
            this.GroupBox6.Controls.Add(this.Label15);
            this.GroupBox6.Controls.Add(this.P26);
            this.GroupBox6.Controls.Add(this.Label16);
            this.GroupBox6.Controls.Add(this.Label17);
            this.GroupBox6.Controls.Add(this.Label18);
            this.GroupBox6.Controls.Add(this.P25);
            this.GroupBox6.Controls.Add(this.Label19);
            this.GroupBox6.Controls.Add(this.P22);
            this.GroupBox6.Controls.Add(this.P20);
            this.GroupBox6.Controls.Add(this.P24);
            this.GroupBox6.Controls.Add(this.P23);
            this.GroupBox6.Controls.Add(this.P21);
            this.GroupBox6.Location = new System.Drawing.Point(6, 73);
            this.GroupBox6.Name = "GroupBox6";
            this.GroupBox6.Size = new System.Drawing.Size(161, 50);
            this.GroupBox6.TabIndex = 8;
            this.GroupBox6.TabStop = false;
            this.GroupBox6.Text = "P2";
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.Location = new System.Drawing.Point(121, 15);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(11, 12);
            this.Label12.TabIndex = 9;
            this.Label12.Text = "1";
            // 
            // Label13
            // 
            this.Label13.AutoSize = true;
            this.Label13.Location = new System.Drawing.Point(103, 15);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(11, 12);
            this.Label13.TabIndex = 9;
            this.Label13.Text = "2";
            // 
            // Label14
            // 
            this.Label14.AutoSize = true;
            this.Label14.Location = new System.Drawing.Point(139, 15);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(11, 12);
            this.Label14.TabIndex = 9;
            this.Label14.Text = "0";
            // 
            // P27
            // 
            this.P27.AutoSize = true;
            this.P27.Location = new System.Drawing.Point(11, 30);
            this.P27.Name = "P27";
            this.P27.Size = new System.Drawing.Size(15, 14);
            this.P27.TabIndex = 7;
            this.P27.TabStop = false;
            this.P27.UseVisualStyleBackColor = true;
            // 
            // Label15
            // 
            this.Label15.AutoSize = true;
            this.Label15.Location = new System.Drawing.Point(85, 15);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(11, 12);
            this.Label15.TabIndex = 9;
            this.Label15.Text = "3";
            // 
            // P26
            // 
            this.P26.AutoSize = true;
            this.P26.Location = new System.Drawing.Point(29, 30);
            this.P26.Name = "P26";
            this.P26.Size = new System.Drawing.Size(15, 14);
            this.P26.TabIndex = 7;
            this.P26.TabStop = false;
            this.P26.UseVisualStyleBackColor = true;
            // 
            // Label16
            // 
            this.Label16.AutoSize = true;
            this.Label16.Location = new System.Drawing.Point(13, 15);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(11, 12);
            this.Label16.TabIndex = 9;
            this.Label16.Text = "7";
            // 
            // Label17
            // 
            this.Label17.AutoSize = true;
            this.Label17.Location = new System.Drawing.Point(67, 15);
            this.Label17.Name = "Label17";
            this.Label17.Size = new System.Drawing.Size(11, 12);
            this.Label17.TabIndex = 9;
            this.Label17.Text = "4";
            // 
            // Label18
            // 
            this.Label18.AutoSize = true;
            this.Label18.Location = new System.Drawing.Point(31, 15);
            this.Label18.Name = "Label18";
            this.Label18.Size = new System.Drawing.Size(11, 12);
            this.Label18.TabIndex = 9;
            this.Label18.Text = "6";
            // 
            // P25
            // 
            this.P25.AutoSize = true;
            this.P25.Location = new System.Drawing.Point(47, 30);
            this.P25.Name = "P25";
            this.P25.Size = new System.Drawing.Size(15, 14);
            this.P25.TabIndex = 7;
            this.P25.TabStop = false;
            this.P25.UseVisualStyleBackColor = true;
            // 
            // Label19
            // 
            this.Label19.AutoSize = true;
            this.Label19.Location = new System.Drawing.Point(49, 15);
            this.Label19.Name = "Label19";
            this.Label19.Size = new System.Drawing.Size(11, 12);
            this.Label19.TabIndex = 9;
            this.Label19.Text = "5";
            // 
            // P22
            // 
            this.P22.AutoSize = true;
            this.P22.Location = new System.Drawing.Point(101, 30);
            this.P22.Name = "P22";
            this.P22.Size = new System.Drawing.Size(15, 14);
            this.P22.TabIndex = 7;
            this.P22.TabStop = false;
            this.P22.UseVisualStyleBackColor = true;
            // 
            // P20
            // 
            this.P20.AutoSize = true;
            this.P20.Location = new System.Drawing.Point(137, 30);
            this.P20.Name = "P20";
            this.P20.Size = new System.Drawing.Size(15, 14);
            this.P20.TabIndex = 7;
            this.P20.TabStop = false;
            this.P20.UseVisualStyleBackColor = true;
            // 
            // P24
            // 
            this.P24.AutoSize = true;
            this.P24.Location = new System.Drawing.Point(65, 30);
            this.P24.Name = "P24";
            this.P24.Size = new System.Drawing.Size(15, 14);
            this.P24.TabIndex = 7;
            this.P24.TabStop = false;
            this.P24.UseVisualStyleBackColor = true;
            // 
            // P23
            // 
            this.P23.AutoSize = true;
            this.P23.Location = new System.Drawing.Point(83, 30);
            this.P23.Name = "P23";
            this.P23.Size = new System.Drawing.Size(15, 14);
            this.P23.TabIndex = 7;
            this.P23.TabStop = false;
            this.P23.UseVisualStyleBackColor = true;
            // 
            // P21
            // 
            this.P21.AutoSize = true;
            this.P21.Location = new System.Drawing.Point(119, 30);
            this.P21.Name = "P21";
            this.P21.Size = new System.Drawing.Size(15, 14);
            this.P21.TabIndex = 7;
            this.P21.TabStop = false;
            this.P21.UseVisualStyleBackColor = true;
            // 
            // Form1
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(803, 496);
            this.Controls.Add(this.GroupBox9);
            this.Controls.Add(this.GroupBox3);
            this.Controls.Add(this.GroupBox8);
            this.Controls.Add(this.DeviceNumberText);
            this.Controls.Add(this.GroupBox1);
            this.Controls.Add(this.GroupBox4);
            this.Controls.Add(this.MessageText);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.Label56);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.ExitBtn);
            this.Controls.Add(this.OptionBtn);
            this.Controls.Add(this.ClientList);
            this.MaximizeBox = false;
            this.Name = "Form1";
            this.Text = "ClientModeSample";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form1_FormClosing);
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            this.GroupBox4.ResumeLayout(false);
            this.GroupBox4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.trackDA0)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.trackDA1)).EndInit();
            this.GroupBox9.ResumeLayout(false);
            this.GroupBox2.ResumeLayout(false);
            this.GroupBox2.PerformLayout();
            this.GroupBox10.ResumeLayout(false);
            this.GroupBox10.PerformLayout();
            this.GroupBox3.ResumeLayout(false);
            this.GroupBox11.ResumeLayout(false);
            this.GroupBox11.PerformLayout();
            this.GroupBox8.ResumeLayout(false);
            this.GroupBox5.ResumeLayout(false);
            this.GroupBox5.PerformLayout();
            this.GroupBox7.ResumeLayout(false);
            this.GroupBox7.PerformLayout();
            this.GroupBox6.ResumeLayout(false);
            this.GroupBox6.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        private System.ComponentModel.IContainer components;
        internal System.Windows.Forms.TextBox DeviceNumberText;
        internal System.Windows.Forms.GroupBox GroupBox1;
        internal System.Windows.Forms.ProgressBar prgrAD3;
        internal System.Windows.Forms.ProgressBar prgrAD2;
        internal System.Windows.Forms.ProgressBar prgrAD1;
        internal System.Windows.Forms.ProgressBar prgrAD0;
        internal System.Windows.Forms.TextBox textAD3;
        internal System.Windows.Forms.TextBox textAD1;
        internal System.Windows.Forms.TextBox textAD2;
        internal System.Windows.Forms.TextBox textAD0;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.Label Label24;
        internal System.Windows.Forms.Label Label26;
        internal System.Windows.Forms.Label Label36;
        internal System.Windows.Forms.Label Label38;
        internal System.Windows.Forms.Label Label39;
        internal System.Windows.Forms.Label Label40;
        internal System.Windows.Forms.Label Label43;
        internal System.Windows.Forms.GroupBox GroupBox4;
        internal System.Windows.Forms.TextBox textDA1;
        internal System.Windows.Forms.TextBox textDA0;
        internal System.Windows.Forms.TrackBar trackDA0;
        internal System.Windows.Forms.Label Label52;
        internal System.Windows.Forms.Label Label53;
        internal System.Windows.Forms.Label Label54;
        internal System.Windows.Forms.Label Label55;
        internal System.Windows.Forms.TrackBar trackDA1;
        internal System.Windows.Forms.TextBox MessageText;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.Label Label56;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.Button ExitBtn;
        internal System.Windows.Forms.Button OptionBtn;
        internal System.Windows.Forms.ListView ClientList;
        internal System.Windows.Forms.ColumnHeader ColumnHeader_Number;
        internal System.Windows.Forms.ColumnHeader ColumnHeader_Time;
        /// <summary>
        /// Zero-width column whose sub-item text holds the device handle in decimal. DeleteAllItem,
        /// ClientList_SelectedIndexChanged and CloseDevice all parse or compare this text as
        /// SubItems[2], so its position must not change.
        /// </summary>
        internal System.Windows.Forms.ColumnHeader ColumnHeader_Handle;
        /// <summary>
        /// Drives AcceptClient and UpdateControls(true) on every tick. It is enabled by
        /// InitializeComponent, not by later code.
        /// </summary>
        private System.Windows.Forms.Timer timer1;
        internal System.Windows.Forms.GroupBox GroupBox9;
        internal System.Windows.Forms.GroupBox GroupBox2;
        internal System.Windows.Forms.RadioButton PAO;
        internal System.Windows.Forms.RadioButton PAI;
        internal System.Windows.Forms.Label Label25;
        internal System.Windows.Forms.Label Label27;
        internal System.Windows.Forms.Label Label37;
        internal System.Windows.Forms.CheckBox PA7;
        internal System.Windows.Forms.Label Label41;
        internal System.Windows.Forms.CheckBox PA6;
        internal System.Windows.Forms.Label Label42;
        internal System.Windows.Forms.Label Label44;
        internal System.Windows.Forms.CheckBox PA5;
        internal System.Windows.Forms.Label Label45;
        internal System.Windows.Forms.CheckBox PA0;
        internal System.Windows.Forms.Label Label46;
        internal System.Windows.Forms.CheckBox PA1;
        internal System.Windows.Forms.CheckBox PA3;
        internal System.Windows.Forms.CheckBox PA4;
        internal System.Windows.Forms.CheckBox PA2;
        internal System.Windows.Forms.GroupBox GroupBox10;
        internal System.Windows.Forms.RadioButton P4O;
        internal System.Windows.Forms.RadioButton P4I;
        internal System.Windows.Forms.Label Label28;
        internal System.Windows.Forms.Label Label29;
        internal System.Windows.Forms.Label Label30;
        internal System.Windows.Forms.CheckBox P47;
        internal System.Windows.Forms.Label Label31;
        internal System.Windows.Forms.CheckBox P46;
        internal System.Windows.Forms.Label Label32;
        internal System.Windows.Forms.Label Label33;
        internal System.Windows.Forms.CheckBox P45;
        internal System.Windows.Forms.Label Label34;
        internal System.Windows.Forms.CheckBox P40;
        internal System.Windows.Forms.Label Label35;
        internal System.Windows.Forms.CheckBox P41;
        internal System.Windows.Forms.CheckBox P43;
        internal System.Windows.Forms.CheckBox P44;
        internal System.Windows.Forms.CheckBox P42;
        internal System.Windows.Forms.GroupBox GroupBox3;
        internal System.Windows.Forms.GroupBox GroupBox11;
        internal System.Windows.Forms.Label Label47;
        internal System.Windows.Forms.Label Label48;
        internal System.Windows.Forms.Label Label49;
        internal System.Windows.Forms.CheckBox POUT7;
        internal System.Windows.Forms.Label Label50;
        internal System.Windows.Forms.CheckBox POUT6;
        internal System.Windows.Forms.Label Label51;
        internal System.Windows.Forms.Label Label57;
        internal System.Windows.Forms.CheckBox POUT5;
        internal System.Windows.Forms.Label Label58;
        internal System.Windows.Forms.CheckBox POUT0;
        internal System.Windows.Forms.Label Label59;
        internal System.Windows.Forms.CheckBox POUT1;
        internal System.Windows.Forms.CheckBox POUT3;
        internal System.Windows.Forms.CheckBox POUT4;
        internal System.Windows.Forms.CheckBox POUT2;
        internal System.Windows.Forms.GroupBox GroupBox8;
        internal System.Windows.Forms.GroupBox GroupBox5;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.CheckBox P17;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.CheckBox P16;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.CheckBox P15;
        internal System.Windows.Forms.Label Label6;
        internal System.Windows.Forms.CheckBox P10;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.CheckBox P11;
        internal System.Windows.Forms.CheckBox P13;
        internal System.Windows.Forms.CheckBox P14;
        internal System.Windows.Forms.CheckBox P12;
        internal System.Windows.Forms.GroupBox GroupBox7;
        internal System.Windows.Forms.Label Label20;
        internal System.Windows.Forms.Label Label21;
        internal System.Windows.Forms.Label Label22;
        internal System.Windows.Forms.Label Label23;
        internal System.Windows.Forms.CheckBox P51;
        internal System.Windows.Forms.CheckBox P53;
        internal System.Windows.Forms.CheckBox P52;
        internal System.Windows.Forms.CheckBox P50;
        internal System.Windows.Forms.GroupBox GroupBox6;
        internal System.Windows.Forms.Label Label12;
        internal System.Windows.Forms.Label Label13;
        internal System.Windows.Forms.Label Label14;
        internal System.Windows.Forms.CheckBox P27;
        internal System.Windows.Forms.Label Label15;
        internal System.Windows.Forms.CheckBox P26;
        internal System.Windows.Forms.Label Label16;
        internal System.Windows.Forms.Label Label17;
        internal System.Windows.Forms.Label Label18;
        internal System.Windows.Forms.CheckBox P25;
        internal System.Windows.Forms.Label Label19;
        internal System.Windows.Forms.CheckBox P22;
        internal System.Windows.Forms.CheckBox P20;
        internal System.Windows.Forms.CheckBox P24;
        internal System.Windows.Forms.CheckBox P23;
        internal System.Windows.Forms.CheckBox P21;

        /// <summary>
        /// Order matters: LoadOption must run before Listen so the saved address and port are used.
        /// If the listen socket is left at -1, the form still opens and the timer still ticks, but
        /// AcceptClient does nothing until a socket is opened from the option dialog.
        /// </summary>
        public Form1()
        {
            InitializeComponent();

            // ハンドルの初期化
            m_hDev = IntPtr.Zero;
            // -1 rather than IntPtr.Zero marks the absence of a listen socket; AcceptClient and
            // both Listen call sites test for this value.
            m_ListenSocket = (IntPtr)(-1);
            // オプションを読み込む
            LoadOption();

            // 待ち受けソケットを生成
            TWB.Listen(out m_ListenSocket, m_strLocalIP, m_LocalPort);
            // Success is judged by the socket value, not by a returned status.
            if (m_ListenSocket == (IntPtr)(-1))
            {
                // 失敗
                MessageText.AppendText("ポートのオープンに失敗しました。" + "\r\n");
                return;
            }

            // Prints the numeric port before the message, e.g. 50176, and ends with CRLF so each
            // entry in the multiline box starts on its own line.
            MessageText.AppendText(m_LocalPort + "ポートをオープンしました。" + "\r\n");
        }

        // エラーメッセージダイアログの表示
        private void ErrMsgBox(string str)
        {
            // Shows str as a warning dialog with a single OK button. UpdateControls calls it after
            // the failing device has already been closed.
            MessageBox.Show(str, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
        }

        // エラーコードに対応したエラーメッセージを返す
        private string GetErrMsg(TWB.STATUS tw_status)
        {
            // Casts the status to uint and formats it as eight upper-case hex digits, e.g. a
            // status of 5 gives 00000005(HEX) and 255 gives 000000FF(HEX).
            return String.Format("エラーが発生しました。TWB.STATUS = {0:X8}(HEX)", (uint)tw_status);
        }

        // フォームを閉じる前に呼ばれるメソッド
        private void Form1_FormClosing(object sender, FormClosingEventArgs e)
        {
            // 設定を保存
            SaveOption();
            // 全てのクライアントと切断する
            DeleteAllItem();

            // リッスンソケットをクローズ
            TWB.CloseListenSocket(m_ListenSocket);
        }

        /// <summary>
        /// Close raises FormClosing, so this button and the window's close box share one path for
        /// saving options and releasing handles.
        /// </summary>
        private void ExitBtn_Click(object sender, EventArgs e)
        {
            // 終了(FormClosingイベントが呼ばれる)
            Close();
        }

        /// <summary>
        /// Reopens the listen socket with new settings. Cancelling either dialog leaves everything
        /// as it was. Otherwise all clients are closed first, then the new address and port are
        /// stored, then the old socket is closed and a new one opened.
        /// </summary>
        private void OptionBtn_Click(object sender, EventArgs e)
        {
            OptionDlg optionDlg = new OptionDlg();

            // OptionDlgを開く
            optionDlg.LocalAddressText.Text = m_strLocalIP;
            // The dialog is pre-filled with the current values, so OK without edits re-listens on
            // the same address and port after dropping every client.
            optionDlg.LocalPortText.Text = m_LocalPort.ToString();
            // Returning here happens before anything is disconnected.
            if (optionDlg.ShowDialog() == DialogResult.Cancel)
            {
                // キャンセルされた場合
                return;
            }

            // 切断の確認
            if (MessageBox.Show("現在の接続は全て切断されますがよろしいですか?", "設定",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.No)
            {
                // キャンセルされた場合
                return;
            }
            // 全てのクライアントと切断する
            DeleteAllItem();
            // The new values are stored before Listen runs, so SaveOption keeps them on close even
            // if the port could not be opened.
            m_strLocalIP = optionDlg.LocalAddressText.Text;
            // The port text is parsed as a decimal int.
            m_LocalPort = int.Parse(optionDlg.LocalPortText.Text);
            // 古い待ち受けソケットを解放
            TWB.CloseListenSocket(m_ListenSocket);
            // 待ち受けソケットを生成
            m_ListenSocket = (IntPtr)(-1);
            // The new address and port are used here. If the socket is left at -1, AcceptClient
            // stops accepting until a later successful Listen.
            TWB.Listen(out m_ListenSocket, m_strLocalIP, m_LocalPort);
            if (m_ListenSocket == (IntPtr)(-1))
            {
                // 失敗
                MessageText.AppendText("ポートのオープンに失敗しました。" + "\r\n");
                return;
            }

            MessageText.AppendText(m_LocalPort + "ポートをオープンしました。" + "\r\n");
        }

        // オプションを読み込む
        private void LoadOption()
        {
            // Opens the key read-only under HKEY_CURRENT_USER. A missing key gives an empty
            // address and port 50176. If the key exists but one value is missing, only that value
            // falls back, through GetValue's default argument.
            Microsoft.Win32.RegistryKey regkey;

            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\\Meldeno\\ClientModeSample\\Option", false);
            if (regkey == null)
            {
                m_strLocalIP = "";
                m_LocalPort = 50176;
            }
            else
            {
                m_strLocalIP = (string)regkey.GetValue("LocalAddress", "");
                // The cast expects a DWORD value, which is how SaveOption stores an int.
                m_LocalPort = (int)regkey.GetValue("Port", 50176);
                // The key is closed only in the branch where one was opened.
                regkey.Close();
            }
        }

        //  オプションを保存する
        private void SaveOption()
        {
            Microsoft.Win32.RegistryKey regkey;

            // Opens the key for writing, creating it when it does not exist yet.
            regkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\\Meldeno\\ClientModeSample\\Option");
            // If no key can be obtained, nothing is saved and closing continues.
            if (regkey == null)
            {
                return;
            }

            // The string is stored as REG_SZ and the int as a DWORD, which matches the casts in
            // LoadOption.
            regkey.SetValue("LocalAddress", m_strLocalIP);
            regkey.SetValue("Port", m_LocalPort);
            regkey.Close();
        }
        
        /// <summary>
        /// Closes every listed device handle, then empties the list and clears m_hDev so later
        /// timer passes stop addressing a closed device. Items are cleared after the loop rather
        /// than inside it, so the collection does not change while it is enumerated.
        /// </summary>
        private void DeleteAllItem()
        {
            foreach (ListViewItem item in ClientList.Items)
            {
                // The text is the decimal form written by AcceptClient; parsing it as long allows
                // 64-bit handle values.
                TWB.Close((IntPtr)long.Parse(item.SubItems[2].Text));
            }
            ClientList.Items.Clear();

            m_hDev = IntPtr.Zero;
        }

        /// <summary>
        /// Cancelling every resize keeps all widths fixed, including the zero width of the Handle
        /// column, so that column cannot be dragged into view.
        /// </summary>
        private void ClientList_ColumnWidthChanging(object sender, ColumnWidthChangingEventArgs e)
        {
            // カラムの幅を変更しない
            e.NewWidth = ClientList.Columns[e.ColumnIndex].Width;
            e.Cancel = true;
        }

        // クライアント接続を処理する
        private void AcceptClient()
        {
            // リッスンソケットが無い場合は何もしない
            if (m_ListenSocket == (IntPtr)(-1))
            {
                // Runs on every tick; with no listen socket it returns at once.
                return;
            }

            IntPtr hDev;
            // Loops until Accept returns a status other than OK, so several devices waiting at one
            // tick are all added in that tick. Each accepted handle stays open until CloseDevice
            // or DeleteAllItem closes it.
            while (TWB.Accept(m_ListenSocket, out hDev) == TWB.STATUS.OK)
            {
                TWB.PRODUCT_INFO pi;
                string strDevNum;

                // 装置番号を読み込む
                if (TWB.ReadPI(hDev, out pi) == TWB.STATUS.OK)
                {
                    // The product number read from the device becomes the first column's text.
                    strDevNum = pi.Number.ToString();
                    // デフォルト装置番号だった場合
                    if(strDevNum == "0")
                    {
                        // A device number of 0 is shown as undefined, the same text used when
                        // ReadPI fails, so the two cases look alike in the list.
                        strDevNum = "undefined";
                    }
                }
                else
                {
                    strDevNum = "undefined";
                }

                // Column layout relied on elsewhere: SubItems[0] is the device-number text, [1] is
                // the connect time in the current culture's format, and [2] is the handle.
                ListViewItem lvi = new ListViewItem(strDevNum, 0);
                lvi.SubItems.Add(DateTime.Now.ToString());
                // IntPtr.ToString yields the decimal value that the Parse calls read back.
                lvi.SubItems.Add(hDev.ToString());
                ClientList.Items.Add(lvi);

                MessageText.AppendText("新しいクライアント 装置番号" + strDevNum + " と接続しました。\r\n");
            }
        }

        /// <summary>
        /// With MultiSelect off, SelectedItems[0] is the only selected row. The event also fires
        /// when the selection is cleared, but then it returns early, so m_hDev and DeviceNumberText
        /// keep the last device and timer writes continue to it.
        /// </summary>
        private void ClientList_SelectedIndexChanged(object sender, EventArgs e)
        {
            // 選択されていない場合
            if (ClientList.SelectedItems.Count == 0)
            {
                return;
            }

            // ハンドル取得
            m_hDev = (IntPtr)Int64.Parse(ClientList.SelectedItems[0].SubItems[2].Text);
            // 選択中の装置の装置番号を表示
            DeviceNumberText.Text = ClientList.SelectedItems[0].SubItems[0].Text;

            // 同期(装置から読み込む)
            UpdateControls(false);
        }

        // 選択中の装置(m_hDev)と画面を同期する
        private void UpdateControls(bool flgWrite)
        {
            // 書き込み時はアナログ出力の電圧表示を更新する
            if (flgWrite == true)
            {
                // Runs before the handle check, so the voltage boxes follow the sliders even with
                // no device selected. The scale is 5 V over 256 steps: 128 gives 2.50 and the
                // maximum 255 gives 4.98.
                textDA0.Text = (trackDA0.Value * 5.0 / 256.0).ToString("0.00");
                textDA1.Text = (trackDA1.Value * 5.0 / 256.0).ToString("0.00");
            }

            // ハンドルが未決定の場合は処理を抜ける
            if (m_hDev == IntPtr.Zero)
            {
                // Without a selected device, nothing is read or written.
                return;
            }

            TWB.STATUS tw_status;
            // read_buf is reused for each port in turn, holding either the byte just read or the
            // byte being built for a write.
            Byte read_buf;
            // Holds the raw AD value, then its shifted form for the progress bar.
            int ad_buf;

            // Every device call below throws ApplicationException on any status other than OK. The
            // catch at the end closes the device and shows the message, so the first failure skips
            // all later steps of this pass.
            try
            {
                //
                // 入力ポート P1 読取
                //
                tw_status = TWB.PortRead(m_hDev, TWB.RPORT.P1, out read_buf);
                if (tw_status != TWB.STATUS.OK)
                {
                    //エラー処理
                    throw new System.ApplicationException(GetErrMsg(tw_status));
                }

                // 画面に表示する
                // ビット0:P10
                if ((read_buf & 0x01) != 0)
                {
                    // Bit n of an input port maps to checkbox Pxn; e.g. a read of 0x05 checks P10
                    // and P12 and clears the other six.
                    P10.Checked = true;
                }
                else
                {
                    P10.Checked = false;
                }
                // ビット1:P11
                if ((read_buf & 0x02) != 0)
                {
                    P11.Checked = true;
                }
                else
                {
                    P11.Checked = false;
                }
                // ビット2:P12
                if ((read_buf & 0x04) != 0)
                {
                    P12.Checked = true;
                }
                else
                {
                    P12.Checked = false;
                }
                // ビット3:P13
                if ((read_buf & 0x08) != 0)
                {
                    P13.Checked = true;
                }
                else
                {
                    P13.Checked = false;
                }
                // ビット4:P14
                if ((read_buf & 0x10) != 0)
                {
                    P14.Checked = true;
                }
                else
                {
                    P14.Checked = false;
                }
                // ビット5:P15
                if ((read_buf & 0x20) != 0)
                {
                    P15.Checked = true;
                }
                else
                {
                    P15.Checked = false;
                }
                // ビット6:P16
                if ((read_buf & 0x40) != 0)
                {
                    P16.Checked = true;
                }
                else
                {
                    P16.Checked = false;
                }
                // ビット7:P17
                if ((read_buf & 0x80) != 0)
                {
                    P17.Checked = true;
                }
                else
                {
                    P17.Checked = false;
                }

                // 入力ポート P2 読取
                tw_status = TWB.PortRead(m_hDev, TWB.RPORT.P2, out read_buf);
                // P2 uses the same bit-to-checkbox mapping as P1; input ports are read in both
                // modes.
                if (tw_status != TWB.STATUS.OK)
                {
                    //エラー処理
                    throw new System.ApplicationException(GetErrMsg(tw_status));
                }

                // 画面に表示する
                // ビット0:P20
                if ((read_buf & 0x01) != 0)
                {
                    P20.Checked = true;
                }
                else
                {
                    P20.Checked = false;
                }
                // ビット1:P21
                if ((read_buf & 0x02) != 0)
                {
                    P21.Checked = true;
                }
                else
                {
                    P21.Checked = false;
                }
                // ビット2:P22
                if ((read_buf & 0x04) != 0)
                {
                    P22.Checked = true;
                }
                else
                {
                    P22.Checked = false;
                }
                // ビット3:P23
                if ((read_buf & 0x08) != 0)
                {
                    P23.Checked = true;
                }
                else
                {
                    P23.Checked = false;
                }
                // ビット4:P24
                if ((read_buf & 0x10) != 0)
                {
                    P24.Checked = true;
                }
                else
                {
                    P24.Checked = false;
                }
                // ビット5:P25
                if ((read_buf & 0x20) != 0)
                {
                    P25.Checked = true;
                }
                else
                {
                    P25.Checked = false;
                }
                // ビット6:P26
                if ((read_buf & 0x40) != 0)
                {
                    P26.Checked = true;
                }
                else
                {
                    P26.Checked = false;
                }
                // ビット7:P27
                if ((read_buf & 0x80) != 0)
                {
                    P27.Checked = true;
                }
                else
                {
                    P27.Checked = false;
                }

                // 入力ポート P5 読取
                tw_status = TWB.PortRead(m_hDev, TWB.RPORT.P5, out read_buf);
                if (tw_status != TWB.STATUS.OK)
                {
                    //エラー処理
                    throw new System.ApplicationException(GetErrMsg(tw_status));
                }

                // 画面に表示する
                // ビット0:P50
                if ((read_buf & 0x01) != 0)
                {
                    // P5 has only four checkboxes, so bits 4 to 7 of this read are ignored.
                    P50.Checked = true;
                }
                else
                {
                    P50.Checked = false;
                }
                // ビット1:P51
                if ((read_buf & 0x02) != 0)
                {
                    P51.Checked = true;
                }
                else
                {
                    P51.Checked = false;
                }
                // ビット2:P52
                if ((read_buf & 0x04) != 0)
                {
                    P52.Checked = true;
                }
                else
                {
                    P52.Checked = false;
                }
                // ビット3:P53
                if ((read_buf & 0x08) != 0)
                {
                    P53.Checked = true;
                }
                else
                {
                    P53.Checked = false;
                }

                //
                // アナログ入力 読取
                //

                // アナログ入力 AD0 読取
                tw_status = TWB.ADRead(m_hDev, 0, out ad_buf);
                // Channels 0 to 3 are each shown twice: as volts through An16ToVolt and as a
                // progress-bar position.
                if (tw_status != TWB.STATUS.OK)
                {
                    //エラー処理
                    throw new System.ApplicationException(GetErrMsg(tw_status));
                }

                // ボルト表示
                textAD0.Text = TWB.An16ToVolt(ad_buf).ToString("0.00");

                // 下位6ビットを捨ててプログレスバーに合わせる
                ad_buf >>= 6;
                // Shifting right by 6 scales a reading of up to 65535 onto the bar's 0..1023
                // range; e.g. 32768 becomes 512 and 65535 becomes 1023.
                prgrAD0.Value = ad_buf;


                // アナログ入力 AD1 読取
                tw_status = TWB.ADRead(m_hDev, 1, out ad_buf);
                if (tw_status != TWB.STATUS.OK)
                {
                    //エラー処理
                    throw new System.ApplicationException(GetErrMsg(tw_status));
                }

                // ボルト表示
                textAD1.Text = TWB.An16ToVolt(ad_buf).ToString("0.00");

                // 下位6ビットを捨ててプログレスバーに合わせる
                ad_buf >>= 6;
                prgrAD1.Value = ad_buf;


                // アナログ入力 AD2 読取
                tw_status = TWB.ADRead(m_hDev, 2, out ad_buf);
                if (tw_status != TWB.STATUS.OK)
                {
                    //エラー処理
                    throw new System.ApplicationException(GetErrMsg(tw_status));
                }

                // ボルト表示
                textAD2.Text = TWB.An16ToVolt(ad_buf).ToString("0.00");

                // 下位6ビットを捨ててプログレスバーに合わせる
                ad_buf >>= 6;
                prgrAD2.Value = ad_buf;


                // アナログ入力 AD3 読取
                tw_status = TWB.ADRead(m_hDev, 3, out ad_buf);
                if (tw_status != TWB.STATUS.OK)
                {
                    //エラー処理
                    throw new System.ApplicationException(GetErrMsg(tw_status));
                }

                // ボルト表示
                textAD3.Text = TWB.An16ToVolt(ad_buf).ToString("0.00");

                // 下位6ビットを捨ててプログレスバーに合わせる
                ad_buf >>= 6;
                // AD3 uses the same shift, and the bars' Maximum of 1023 keeps these assignments
                // within range for 16-bit readings.
                prgrAD3.Value = ad_buf;


                //
                // ユーザーステータス(ビット0:P4出力, ビット1:PA出力)
                // 書き込み時はポートの入出力方向も設定する
                //
                if (flgWrite == true)
                {

                    // ビットパターン算出
                    read_buf = 0x0;

                    // P4出力の場合
                    if (P4O.Checked == true)
                    {
                        // ポート全bitを出力にする
                        tw_status = TWB.PortSetDir(m_hDev, TWB.RWPORT.P4, 0xFF);
                        // If P4 cannot be switched to all-output (0xFF), the throw skips the
                        // user-status write and every later step.
                        if (tw_status != TWB.STATUS.OK)
                        {
                            // エラー処理
                            throw new System.ApplicationException(GetErrMsg(tw_status));
                        }
                        // ビットパターン設定(ビット0: P4出力)
                        read_buf |= (0x1 << 0);
                    }
                    else
                    {
                        // ポート全bitを入力にする
                        tw_status = TWB.PortSetDir(m_hDev, TWB.RWPORT.P4, 0x0);
                        // Writing 0x0 makes every P4 bit an input; bit 0 of the status byte stays
                        // clear.
                        if (tw_status != TWB.STATUS.OK)
                        {
                            // エラー処理
                            throw new System.ApplicationException(GetErrMsg(tw_status));
                        }
                    }

                    // PA出力の場合
                    if (PAO.Checked == true)
                    {
                        // ポート全bitを出力にする
                        tw_status = TWB.PortSetDir(m_hDev, TWB.RWPORT.PA, 0xFF);
                        // Bit 1 is added to bit 0 set above: P4O and PAO both checked give 0x03,
                        // while P4O with PAI gives 0x01.
                        if (tw_status != TWB.STATUS.OK)
                        {
                            // エラー処理
                            throw new System.ApplicationException(GetErrMsg(tw_status));
                        }
                        // ビットパターン設定(ビット1: PA出力)
                        read_buf |= (0x1 << 1);
                    }
                    else
                    {
                        // ポート全bitを入力にする
                        tw_status = TWB.PortSetDir(m_hDev, TWB.RWPORT.PA, 0x0);
                        if (tw_status != TWB.STATUS.OK)
                        {
                            // エラー処理
                            throw new System.ApplicationException(GetErrMsg(tw_status));
                        }
                    }

                    // ユーザーステータス書込み
                    tw_status = TWB.PortWrite(m_hDev, TWB.WPORT.USER_STATUS, read_buf);
                    // Both directions are set before this status byte is written and before the P4
                    // and PA data steps run. The read branch reads the same byte back to restore
                    // the radio buttons when the device is selected again.
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }

                }
                else
                {
                    // ユーザーステータス読取
                    tw_status = TWB.PortRead(m_hDev, TWB.RPORT.USER_STATUS, out read_buf);
                    // In read mode the user-status bits choose one radio button of each pair;
                    // checking one unchecks its partner in the same group box.
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }

                    // ビット0:P4出力, ビット1:PA出力
                    // P4
                    if ((read_buf & 0x01) != 0)
                    {
                        // P4O
                        P4O.Checked = true;
                    }
                    else
                    {
                        // P4I
                        P4I.Checked = true;
                    }

                    // PA
                    if ((read_buf & 0x02) != 0)
                    {
                        // PAO
                        PAO.Checked = true;
                    }
                    else
                    {
                        // PAI
                        PAI.Checked = true;
                    }
                }

                //
                //  入出力ポート P4 読み込み
                //
                if ((P4I.Checked == true) || (flgWrite == false))
                {
                    // The read branch runs when P4 is an input, or in read mode whatever its
                    // direction, so the boxes show the device's current P4 levels.
                    tw_status = TWB.PortRead(m_hDev, TWB.RPORT.P4, out read_buf);
                    if (tw_status != TWB.STATUS.OK)
                    {
                        //エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }

                    // 画面に表示する
                    // ビット0:P40
                    if ((read_buf & 0x01) != 0)
                    {
                        P40.Checked = true;
                    }
                    else
                    {
                        P40.Checked = false;
                    }
                    // ビット1:P41
                    if ((read_buf & 0x02) != 0)
                    {
                        P41.Checked = true;
                    }
                    else
                    {
                        P41.Checked = false;
                    }
                    // ビット2:P42
                    if ((read_buf & 0x04) != 0)
                    {
                        P42.Checked = true;
                    }
                    else
                    {
                        P42.Checked = false;
                    }
                    // ビット3:P43
                    if ((read_buf & 0x08) != 0)
                    {
                        P43.Checked = true;
                    }
                    else
                    {
                        P43.Checked = false;
                    }
                    // ビット4:P44
                    if ((read_buf & 0x10) != 0)
                    {
                        P44.Checked = true;
                    }
                    else
                    {
                        P44.Checked = false;
                    }
                    // ビット5:P45
                    if ((read_buf & 0x20) != 0)
                    {
                        P45.Checked = true;
                    }
                    else
                    {
                        P45.Checked = false;
                    }
                    // ビット6:P46
                    if ((read_buf & 0x40) != 0)
                    {
                        P46.Checked = true;
                    }
                    else
                    {
                        P46.Checked = false;
                    }
                    // ビット7:P47
                    if ((read_buf & 0x80) != 0)
                    {
                        P47.Checked = true;
                    }
                    else
                    {
                        P47.Checked = false;
                    }
                }
                else
                {
                    //
                    // 入出力ポート P4 書き込み
                    //
                    // ビット0:P40
                    read_buf = 0;
                    // The write branch runs only on a timer write with P4 set as output. The byte
                    // is built from the checkboxes, e.g. P40 and P47 checked give 0x81.
                    if (P40.Checked == true)
                    {
                        read_buf |= 0x01;
                    }
                    // ビット1:P41
                    if (P41.Checked == true)
                    {
                        read_buf |= 0x02;
                    }
                    // ビット2:P42
                    if (P42.Checked == true)
                    {
                        read_buf |= 0x04;
                    }
                    // ビット3:P43
                    if (P43.Checked == true)
                    {
                        read_buf |= 0x08;
                    }
                    // ビット4:P44
                    if (P44.Checked == true)
                    {
                        read_buf |= 0x10;
                    }
                    // ビット5:P45
                    if (P45.Checked == true)
                    {
                        read_buf |= 0x20;
                    }
                    // ビット6:P46
                    if (P46.Checked == true)
                    {
                        read_buf |= 0x40;
                    }
                    // ビット7:P47
                    if (P47.Checked == true)
                    {
                        read_buf |= 0x80;
                    }
                    // 入出力ポート P4 書込
                    tw_status = TWB.PortWrite(m_hDev, TWB.WPORT.P4, read_buf);
                    if (tw_status != TWB.STATUS.OK)
                    {
                        //エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }
                }

                //
                //  入出力ポート PA 読み込み
                //
                if ((PAI.Checked == true) || (flgWrite == false))
                {
                    // PA follows the same rule as P4, using PAI in place of P4I.
                    tw_status = TWB.PortRead(m_hDev, TWB.RPORT.PA, out read_buf);
                    if (tw_status != TWB.STATUS.OK)
                    {
                        //エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }

                    // 画面に表示する
                    // ビット0:PA0
                    if ((read_buf & 0x01) != 0)
                    {
                        PA0.Checked = true;
                    }
                    else
                    {
                        PA0.Checked = false;
                    }
                    // ビット1:PA1
                    if ((read_buf & 0x02) != 0)
                    {
                        PA1.Checked = true;
                    }
                    else
                    {
                        PA1.Checked = false;
                    }
                    // ビット2:PA2
                    if ((read_buf & 0x04) != 0)
                    {
                        PA2.Checked = true;
                    }
                    else
                    {
                        PA2.Checked = false;
                    }
                    // ビット3:PA3
                    if ((read_buf & 0x08) != 0)
                    {
                        PA3.Checked = true;
                    }
                    else
                    {
                        PA3.Checked = false;
                    }
                    // ビット4:PA4
                    if ((read_buf & 0x10) != 0)
                    {
                        PA4.Checked = true;
                    }
                    else
                    {
                        PA4.Checked = false;
                    }
                    // ビット5:PA5
                    if ((read_buf & 0x20) != 0)
                    {
                        PA5.Checked = true;
                    }
                    else
                    {
                        PA5.Checked = false;
                    }
                    // ビット6:PA6
                    if ((read_buf & 0x40) != 0)
                    {
                        PA6.Checked = true;
                    }
                    else
                    {
                        PA6.Checked = false;
                    }
                    // ビット7:PA7
                    if ((read_buf & 0x80) != 0)
                    {
                        PA7.Checked = true;
                    }
                    else
                    {
                        PA7.Checked = false;
                    }
                }
                else
                {
                    //
                    // 入出力ポート PA 書き込み
                    //
                    // ビット0:PA0
                    read_buf = 0;
                    // e.g. PA1 and PA3 checked give 0x0A.
                    if (PA0.Checked == true)
                    {
                        read_buf |= 0x01;
                    }
                    // ビット1:PA1
                    if (PA1.Checked == true)
                    {
                        read_buf |= 0x02;
                    }
                    // ビット2:PA2
                    if (PA2.Checked == true)
                    {
                        read_buf |= 0x04;
                    }
                    // ビット3:PA3
                    if (PA3.Checked == true)
                    {
                        read_buf |= 0x08;
                    }
                    // ビット4:PA4
                    if (PA4.Checked == true)
                    {
                        read_buf |= 0x10;
                    }
                    // ビット5:PA5
                    if (PA5.Checked == true)
                    {
                        read_buf |= 0x20;
                    }
                    // ビット6:PA6
                    if (PA6.Checked == true)
                    {
                        read_buf |= 0x40;
                    }
                    // ビット7:PA7
                    if (PA7.Checked == true)
                    {
                        read_buf |= 0x80;
                    }
                    // 入出力ポート PA 書込
                    tw_status = TWB.PortWrite(m_hDev, TWB.WPORT.PA, read_buf);
                    if (tw_status != TWB.STATUS.OK)
                    {
                        //エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }
                }

                // 出力ポートのポートパターン書込
                if (flgWrite == true)
                {
                    // ビットパターン算出
                    read_buf = 0x0;
                    // POUT has no direction choice, so every write pass sends it; e.g. POUT0 to
                    // POUT3 checked give 0x0F.
                    if (POUT0.Checked == true)
                    {
                        read_buf |= 0x1;
                    }
                    if (POUT1.Checked == true)
                    {
                        read_buf |= 0x2;
                    }
                    if (POUT2.Checked == true)
                    {
                        read_buf |= 0x4;
                    }
                    if (POUT3.Checked == true)
                    {
                        read_buf |= 0x8;
                    }
                    if (POUT4.Checked == true)
                    {
                        read_buf |= 0x10;
                    }
                    if (POUT5.Checked == true)
                    {
                        read_buf |= 0x20;
                    }
                    if (POUT6.Checked == true)
                    {
                        read_buf |= 0x40;
                    }
                    if (POUT7.Checked == true)
                    {
                        read_buf |= 0x80;
                    }

                    // 出力ポート書込み(8ビット単位)
                    tw_status = TWB.PortWrite(m_hDev, TWB.WPORT.POUT, read_buf);
                    // The whole byte is written at once, so each of the eight outputs takes its
                    // checkbox state on every tick.
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }
                }
                else
                {
                    // 出力ポート読取(8ビット単位)
                    tw_status = TWB.PortRead(m_hDev, TWB.RPORT.POUT, out read_buf);
                    // In read mode the device's current output byte is loaded into the POUT boxes,
                    // so the next timer write sends the same pattern back unchanged.
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }

                    // 画面に表示する
                    // ビット0:POUT0
                    if ((read_buf & 0x01) != 0)
                    {
                        POUT0.Checked = true;
                    }
                    else
                    {
                        POUT0.Checked = false;
                    }
                    // ビット1:POUT1
                    if ((read_buf & 0x02) != 0)
                    {
                        POUT1.Checked = true;
                    }
                    else
                    {
                        POUT1.Checked = false;
                    }
                    // ビット2:POUT2
                    if ((read_buf & 0x04) != 0)
                    {
                        POUT2.Checked = true;
                    }
                    else
                    {
                        POUT2.Checked = false;
                    }
                    // ビット3:POUT3
                    if ((read_buf & 0x08) != 0)
                    {
                        POUT3.Checked = true;
                    }
                    else
                    {
                        POUT3.Checked = false;
                    }
                    // ビット4:POUT4
                    if ((read_buf & 0x10) != 0)
                    {
                        POUT4.Checked = true;
                    }
                    else
                    {
                        POUT4.Checked = false;
                    }
                    // ビット5:POUT5
                    if ((read_buf & 0x20) != 0)
                    {
                        POUT5.Checked = true;
                    }
                    else
                    {
                        POUT5.Checked = false;
                    }
                    // ビット6:POUT6
                    if ((read_buf & 0x40) != 0)
                    {
                        POUT6.Checked = true;
                    }
                    else
                    {
                        POUT6.Checked = false;
                    }
                    // ビット7:POUT7
                    if ((read_buf & 0x80) != 0)
                    {
                        POUT7.Checked = true;
                    }
                    else
                    {
                        POUT7.Checked = false;
                    }
                }

                // アナログ出力(0x00～0xFF)
                if (flgWrite == true)// データのリード&ライト
                {
                    // アナログ出力 DA0 書込み
                    // ライト
                    tw_status = TWB.PortWrite(m_hDev, TWB.WPORT.DA0, System.Convert.ToByte(trackDA0.Value));
                    // The track bars run from 0 to 255, so Convert.ToByte never receives a value
                    // outside a byte.
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }


                    // アナログ出力 DA1 書込み
                    // ライト
                    tw_status = TWB.PortWrite(m_hDev, TWB.WPORT.DA1, System.Convert.ToByte(trackDA1.Value));
                    // DA1 is written only if DA0 succeeded.
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }
                }
                else
                {
                    // アナログ出力 DA0 読取
                    // リード
                    tw_status = TWB.PortRead(m_hDev, TWB.RPORT.DA0, out read_buf);
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }
                    // A byte read lies in 0..255, within the track bar's range. textDA0 and
                    // textDA1 are not set here; the next timer write refreshes them at the top of
                    // this method.
                    trackDA0.Value = read_buf;

                    // アナログ出力 DA1 読取
                    // リード
                    tw_status = TWB.PortRead(m_hDev, TWB.RPORT.DA1, out read_buf);
                    if (tw_status != TWB.STATUS.OK)
                    {
                        // エラー処理
                        throw new System.ApplicationException(GetErrMsg(tw_status));
                    }
                    // The slider now holds the device's current DA1 value.
                    trackDA1.Value = read_buf;
                }
            }
            catch (ApplicationException ex)
            {
                // エラー終了
                // 装置との接続を切る
                CloseDevice(m_hDev);

                // CloseDevice runs before the dialog, so the failed device is already out of the
                // list and m_hDev is cleared; later ticks skip device work until another row is
                // selected.
                ErrMsgBox(ex.Message);
            }
        }

        // 装置との接続を切る
        private void CloseDevice(IntPtr hDev)
        {
            // リストから削除(同一ハンドルは全部削除)
            foreach (ListViewItem item in ClientList.Items)
            {
                // Removes every row whose hidden handle text equals hDev's decimal form and logs
                // each one with its device number, then closes the handle once.
                if (item.SubItems[2].Text == hDev.ToString())
                {
                    MessageText.AppendText("装置番号" + item.Text + "との接続が切れました。\r\n");
                    item.Remove();
                }
            }
            // The handle is closed whether or not a matching row was found.
            TWB.Close(hDev);

            // 選択中のハンドルだった場合はクリアする
            if (m_hDev == hDev)
            {
                // Clearing only on a match means closing a device other than the selected one
                // leaves the selection in place.
                m_hDev = IntPtr.Zero;
            }
        }


        /// <summary>
        /// Each tick first accepts waiting clients, then writes the controls' state to the selected
        /// device and reads its inputs; with the default interval this happens about every 100 ms.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            // クライアント接続
            AcceptClient();
            // 同期(装置へ書き込む)
            UpdateControls(true);
        }
    }
}
