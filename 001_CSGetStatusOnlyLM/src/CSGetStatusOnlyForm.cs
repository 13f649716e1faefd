/*
 * Runs a Windows Forms test panel for a printer status and configuration library, reached through
 * the static paUtils calls, and shows each reply in a set of shared text boxes below a tab
 * control. Most button handlers first call Clear_Fields. Each then either shows a pending message,
 * calls Application.DoEvents and calls the library, or calls the library directly. Byte replies
 * are shown as hex and as printable characters, and status replies are also split into labelled
 * fields through paParseStatus and ParseStatus. The Load handler must run first: it sets the
 * library's pipe and status timeouts, fills the default selections and stores the default printer
 * in SelectedPrinter. SelectedPrinter is then read by the version, port and print-test handlers
 * and replaced by the set-new-printer handler. RFID buttons build escape-prefixed ASCII commands
 * and decode the reply's result code into txtReady, and the nested paPrinter class prints plain
 * text pages through System.Drawing.Printing.
 */
using System;
using System.Text;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Printing;
using namespace_PADLL_DOT_NET;

namespace CSGetStatusOnlyLM
{
	/// <summary>
	/// Main window: every control is a field created in InitializeComponent, each button's Click is
	/// wired to one handler below, and all handlers write into the same output boxes. A new request
	/// therefore overwrites the last one's results.
	/// </summary>
	public class CSGetStatusOnlyForm : Form
	{
        /// <summary>
        /// Hosts nine tab pages: Status, Misc, Test, Set New Printer, Set Registry, Form Size,
        /// Orientation, Cut Packeting and RFID, in that order.
        /// </summary>
        System.Windows.Forms.TabControl tabControl1;
        System.Windows.Forms.TabPage tabPage1;
        /// <summary>
        /// The six status-type radio buttons share groupBox1, so checking one unchecks the others;
        /// GetStatusGeneral maps whichever one is checked to a PA_STAT constant, and Load checks
        /// bShort.
        /// </summary>
        System.Windows.Forms.RadioButton bComplete;
        System.Windows.Forms.RadioButton bPHTemp;
        System.Windows.Forms.RadioButton bTicketCount;
        System.Windows.Forms.RadioButton bExtended;
        System.Windows.Forms.RadioButton bNormal;
        System.Windows.Forms.RadioButton bShort;
        System.Windows.Forms.TabPage tabPage2;
        System.Windows.Forms.TabPage tabPage3;
        System.Windows.Forms.TabPage tabPage4;
        System.Windows.Forms.TabPage tabPage5;
        System.Windows.Forms.TabPage tabPage6;
        System.Windows.Forms.TabPage tabPage7;
        System.Windows.Forms.GroupBox groupBox1;
        System.Windows.Forms.TextBox txtTimeOut;
        System.Windows.Forms.Button cmdGetAddressedStatus;
        System.Windows.Forms.Button cmdGetStatus;
        System.Windows.Forms.Label label1;
        System.Windows.Forms.Button cmdPrinterOK;
        System.Windows.Forms.Button cmdGetTNTStatus;
        System.Windows.Forms.Button cmdGetManDeselectStatus;
        System.Windows.Forms.Button cmdGetLowPaperStatus;
        System.Windows.Forms.Button cmdGetOutOfPaperStatus;
        System.Windows.Forms.Button cmdGetHeadLeverStatus;
        System.Windows.Forms.TextBox txtPrinterName;
        /// <summary>
        /// Shared output area: txtRawStatus receives hex bytes or a pending message and
        /// txtAsciiStatus receives the character view or a result message, while the boxes after it
        /// receive the fields parsed out of a status reply.
        /// </summary>
        System.Windows.Forms.TextBox txtRawStatus;
        System.Windows.Forms.Label label2;
        System.Windows.Forms.TextBox txtAsciiStatus;
        System.Windows.Forms.TextBox txtVersion;
        System.Windows.Forms.TextBox txtCode;
        System.Windows.Forms.TextBox txtBits;
        System.Windows.Forms.TextBox txtLength;
        System.Windows.Forms.TextBox txtTemp;
        System.Windows.Forms.TextBox txtCount;
        System.Windows.Forms.TextBox txtErrorCode;
        System.Windows.Forms.TextBox txtReady;
        System.Windows.Forms.Label label3;
        System.Windows.Forms.Label label4;
        System.Windows.Forms.Label label5;
        System.Windows.Forms.Label label6;
        System.Windows.Forms.Label label7;
        System.Windows.Forms.Label label10;
        System.Windows.Forms.Label lable11;
		System.Windows.Forms.Button cmdGetJamStatus;
		System.Windows.Forms.Button cmdGetDriverVersion;
		System.Windows.Forms.Button cmdGetLMVersion;
		System.Windows.Forms.Button cmdGetProgress;
		System.Windows.Forms.Button cmdGetPortName;
		System.Windows.Forms.Button cmdGetPrinterName;
		System.Windows.Forms.Button cmdGetPrintInPrc;
        System.Windows.Forms.TabPage tabPage8;
        System.Windows.Forms.Button cmdStopTimer;
        System.Windows.Forms.Button cmdStartTimer;
        System.Windows.Forms.TextBox txtTimedCount;
        /// <summary>
        /// Created with the components container, so Dispose releases it; its Tick event repeats
        /// GetStatusGeneral once Start Timed Test enables it.
        /// </summary>
        System.Windows.Forms.Timer timer1;
        System.Windows.Forms.Button cmsSetNewPrinter;
        System.Windows.Forms.TextBox txtNewPrinter;
        /// <summary>
        /// Filled on Load with registry key names; the handlers pass the combo's Text, so a name
        /// typed by hand is sent as well.
        /// </summary>
        System.Windows.Forms.ComboBox cmbKeyList;
        System.Windows.Forms.Label label9;
        System.Windows.Forms.Label label8;
        System.Windows.Forms.ComboBox cmbPrinterKeyList;
        System.Windows.Forms.TextBox txtKeyValue;
        System.Windows.Forms.TextBox txtPrinterKeyValue;
        System.Windows.Forms.Label label12;
        System.Windows.Forms.Button cmdSetPrtRegistryKey;
        System.Windows.Forms.Button cmdSetRegistryKey;
        System.Windows.Forms.Label label13;
        System.Windows.Forms.TextBox txtActualWidth;
        System.Windows.Forms.TextBox txtDesiredLength;
        System.Windows.Forms.TextBox txtDesiredWidth;
        System.Windows.Forms.Label label16;
        System.Windows.Forms.Label label15;
        System.Windows.Forms.Label label14;
        System.Windows.Forms.Label label11;
        System.Windows.Forms.TextBox txtActualLength;
        System.Windows.Forms.Button cmdSetFormSizePrint;
        System.Windows.Forms.Button cmdSetFormSize;
        System.Windows.Forms.Button cmdOrientPrint;
        System.Windows.Forms.Button cmdSetOrientMode;
        System.Windows.Forms.RadioButton bOrientLandscape;
        System.Windows.Forms.RadioButton bOrientPortrait;
        System.Windows.Forms.GroupBox groupBox2;
        /// <summary>
        /// The seven cut radio buttons share groupBox2 and are mapped to PA_CUT and PA_NO_CUT
        /// strings in cmdCutPacketTest_Click; Load checks bCutAll.
        /// </summary>
        System.Windows.Forms.RadioButton bCutDisable;
        System.Windows.Forms.RadioButton bCutLast;
        System.Windows.Forms.RadioButton bEvery5th;
        System.Windows.Forms.RadioButton bEveryThird;
        System.Windows.Forms.RadioButton bEvery2nd;
        System.Windows.Forms.RadioButton bCutAll;
        System.Windows.Forms.RadioButton bEvery4th;
        System.Windows.Forms.Button cmdCutPacketTest;
        System.Windows.Forms.TabPage tabPage9;
        System.Windows.Forms.Button cmdReadRFIDStock;
        System.Windows.Forms.GroupBox grpRFIDCustomCommand;
        System.Windows.Forms.TextBox txtRFIDCustomRequest;
        System.Windows.Forms.Button cmdRFIDCustomRequest;
        System.Windows.Forms.Button cmdRFIDWriteTag;
        System.Windows.Forms.Button cmdRFIDReadTag;
        System.Windows.Forms.Label lblRFIDCustomRequest;
        System.Windows.Forms.TextBox txtRFIDReadTag;
        System.Windows.Forms.TextBox txtRFIDWriteTag;
        System.Windows.Forms.Button cmdGetDLLVersion;
		System.Windows.Forms.Button btnIsPtrPipe;
        System.Windows.Forms.Button btnGetPrinterCompleteStatus;

        /// <summary>
        /// Set on Load only when a default printer is found, and on a successful Set New Printer;
        /// it stays null when neither happened, and is then passed as null to the driver-version,
        /// port and print-test calls.
        /// </summary>
        public string SelectedPrinter;		// Persistent storage for which printer has been selected.

/// <summary>
/// Clean up any resources being used.
/// </summary>
protected override void Dispose( bool disposing )
        {
            // components holds timer1, so disposing it releases the timer; base.Dispose then tears
            // down the form and its child controls.
            if( disposing && components != null )
            {
                components.Dispose();
            }
            base.Dispose( disposing );
        }

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			this.tabControl1 = new System.Windows.Forms.TabControl();
			this.tabPage1 = new System.Windows.Forms.TabPage();
			this.cmdGetJamStatus = new System.Windows.Forms.Button();
			this.cmdPrinterOK = new System.Windows.Forms.Button();
			this.cmdGetTNTStatus = new System.Windows.Forms.Button();
			this.cmdGetManDeselectStatus = new System.Windows.Forms.Button();
			this.cmdGetLowPaperStatus = new System.Windows.Forms.Button();
			this.cmdGetOutOfPaperStatus = new System.Windows.Forms.Button();
			this.cmdGetHeadLeverStatus = new System.Windows.Forms.Button();
			this.cmdGetAddressedStatus = new System.Windows.Forms.Button();
			this.cmdGetStatus = new System.Windows.Forms.Button();
			this.label1 = new System.Windows.Forms.Label();
			this.txtTimeOut = new System.Windows.Forms.TextBox();
			this.groupBox1 = new System.Windows.Forms.GroupBox();
			this.bComplete = new System.Windows.Forms.RadioButton();
			this.bPHTemp = new System.Windows.Forms.RadioButton();
			this.bTicketCount = new System.Windows.Forms.RadioButton();
			this.bExtended = new System.Windows.Forms.RadioButton();
			this.bNormal = new System.Windows.Forms.RadioButton();
			this.bShort = new System.Windows.Forms.RadioButton();
			this.tabPage2 = new System.Windows.Forms.TabPage();
			this.cmdGetDLLVersion = new System.Windows.Forms.Button();
			this.cmdGetDriverVersion = new System.Windows.Forms.Button();
			this.cmdGetLMVersion = new System.Windows.Forms.Button();
			this.cmdGetProgress = new System.Windows.Forms.Button();
			this.cmdGetPortName = new System.Windows.Forms.Button();
			this.cmdGetPrinterName = new System.Windows.Forms.Button();
			this.cmdGetPrintInPrc = new System.Windows.Forms.Button();
			this.tabPage8 = new System.Windows.Forms.TabPage();
			this.cmdStopTimer = new System.Windows.Forms.Button();
			this.cmdStartTimer = new System.Windows.Forms.Button();
			this.txtTimedCount = new System.Windows.Forms.TextBox();
			this.tabPage3 = new System.Windows.Forms.TabPage();
			this.btnIsPtrPipe = new System.Windows.Forms.Button();
			this.cmsSetNewPrinter = new System.Windows.Forms.Button();
			this.txtNewPrinter = new System.Windows.Forms.TextBox();
			this.tabPage4 = new System.Windows.Forms.TabPage();
			this.cmdSetPrtRegistryKey = new System.Windows.Forms.Button();
			this.cmdSetRegistryKey = new System.Windows.Forms.Button();
			this.label13 = new System.Windows.Forms.Label();
			this.txtPrinterKeyValue = new System.Windows.Forms.TextBox();
			this.label12 = new System.Windows.Forms.Label();
			this.txtKeyValue = new System.Windows.Forms.TextBox();
			this.cmbPrinterKeyList = new System.Windows.Forms.ComboBox();
			this.cmbKeyList = new System.Windows.Forms.ComboBox();
			this.label9 = new System.Windows.Forms.Label();
			this.label8 = new System.Windows.Forms.Label();
			this.tabPage5 = new System.Windows.Forms.TabPage();
			this.cmdSetFormSizePrint = new System.Windows.Forms.Button();
			this.cmdSetFormSize = new System.Windows.Forms.Button();
			this.txtActualLength = new System.Windows.Forms.TextBox();
			this.txtActualWidth = new System.Windows.Forms.TextBox();
			this.txtDesiredLength = new System.Windows.Forms.TextBox();
			this.txtDesiredWidth = new System.Windows.Forms.TextBox();
			this.label16 = new System.Windows.Forms.Label();
			this.label15 = new System.Windows.Forms.Label();
			this.label14 = new System.Windows.Forms.Label();
			this.label11 = new System.Windows.Forms.Label();
			this.tabPage6 = new System.Windows.Forms.TabPage();
			this.cmdOrientPrint = new System.Windows.Forms.Button();
			this.cmdSetOrientMode = new System.Windows.Forms.Button();
			this.bOrientLandscape = new System.Windows.Forms.RadioButton();
			this.bOrientPortrait = new System.Windows.Forms.RadioButton();
			this.tabPage7 = new System.Windows.Forms.TabPage();
			this.cmdCutPacketTest = new System.Windows.Forms.Button();
			this.groupBox2 = new System.Windows.Forms.GroupBox();
			this.bEvery4th = new System.Windows.Forms.RadioButton();
			this.bCutDisable = new System.Windows.Forms.RadioButton();
			this.bCutLast = new System.Windows.Forms.RadioButton();
			this.bEvery5th = new System.Windows.Forms.RadioButton();
			this.bEveryThird = new System.Windows.Forms.RadioButton();
			this.bEvery2nd = new System.Windows.Forms.RadioButton();
			this.bCutAll = new System.Windows.Forms.RadioButton();
			this.tabPage9 = new System.Windows.Forms.TabPage();
			this.txtRFIDWriteTag = new System.Windows.Forms.TextBox();
			this.txtRFIDReadTag = new System.Windows.Forms.TextBox();
			this.grpRFIDCustomCommand = new System.Windows.Forms.GroupBox();
			this.lblRFIDCustomRequest = new System.Windows.Forms.Label();
			this.txtRFIDCustomRequest = new System.Windows.Forms.TextBox();
			this.cmdRFIDCustomRequest = new System.Windows.Forms.Button();
			this.cmdRFIDWriteTag = new System.Windows.Forms.Button();
			this.cmdRFIDReadTag = new System.Windows.Forms.Button();
			this.cmdReadRFIDStock = new System.Windows.Forms.Button();
			this.txtPrinterName = new System.Windows.Forms.TextBox();
			this.txtRawStatus = new System.Windows.Forms.TextBox();
			this.label2 = new System.Windows.Forms.Label();
			this.txtAsciiStatus = new System.Windows.Forms.TextBox();
			this.txtVersion = new System.Windows.Forms.TextBox();
			this.txtCode = new System.Windows.Forms.TextBox();
			this.txtBits = new System.Windows.Forms.TextBox();
			this.txtLength = new System.Windows.Forms.TextBox();
			this.txtTemp = new System.Windows.Forms.TextBox();
			this.txtCount = new System.Windows.Forms.TextBox();
			this.txtErrorCode = new System.Windows.Forms.TextBox();
			this.txtReady = new System.Windows.Forms.TextBox();
			this.label3 = new System.Windows.Forms.Label();
			this.label4 = new System.Windows.Forms.Label();
			this.label5 = new System.Windows.Forms.Label();
			this.label6 = new System.Windows.Forms.Label();
			this.label7 = new System.Windows.Forms.Label();
			this.label10 = new System.Windows.Forms.Label();
			this.lable11 = new System.Windows.Forms.Label();
			this.timer1 = new System.Windows.Forms.Timer(this.components);
			this.btnGetPrinterCompleteStatus = new System.Windows.Forms.Button();
			this.tabControl1.SuspendLayout();
			this.tabPage1.SuspendLayout();
			this.groupBox1.SuspendLayout();
			this.tabPage2.SuspendLayout();
			this.tabPage8.SuspendLayout();
			this.tabPage3.SuspendLayout();
			this.tabPage4.SuspendLayout();
			this.tabPage5.SuspendLayout();
			this.tabPage6.SuspendLayout();
			this.tabPage7.SuspendLayout();
			this.groupBox2.SuspendLayout();
			this.tabPage9.SuspendLayout();
			this.grpRFIDCustomCommand.SuspendLayout();
			this.SuspendLayout();
			// 
			// tabControl1
			// 
			this.tabControl1.Controls.Add(this.tabPage1);
			this.tabControl1.Controls.Add(this.tabPage2);
			this.tabControl1.Controls.Add(this.tabPage8);
			this.tabControl1.Controls.Add(this.tabPage3);
			this.tabControl1.Controls.Add(this.tabPage4);
			this.tabControl1.Controls.Add(this.tabPage5);
			this.tabControl1.Controls.Add(this.tabPage6);
			this.tabControl1.Controls.Add(this.tabPage7);
			this.tabControl1.Controls.Add(this.tabPage9);
			this.tabControl1.Location = new System.Drawing.Point(23, 21);
			this.tabControl1.Name = "tabControl1";
			this.tabControl1.SelectedIndex = 0;
			this.tabControl1.Size = new System.Drawing.Size(561, 262);
			this.tabControl1.TabIndex = 0;
			// 
			// tabPage1
			// 
			this.tabPage1.Controls.Add(this.cmdGetJamStatus);
			this.tabPage1.Controls.Add(this.cmdPrinterOK);
			this.tabPage1.Controls.Add(this.cmdGetTNTStatus);
			this.tabPage1.Controls.Add(this.cmdGetManDeselectStatus);
			this.tabPage1.Controls.Add(this.cmdGetLowPaperStatus);
			this.tabPage1.Controls.Add(this.cmdGetOutOfPaperStatus);
			this.tabPage1.Controls.Add(this.cmdGetHeadLeverStatus);
			this.tabPage1.Controls.Add(this.cmdGetAddressedStatus);
			this.tabPage1.Controls.Add(this.cmdGetStatus);
			this.tabPage1.Controls.Add(this.label1);
			this.tabPage1.Controls.Add(this.txtTimeOut);
			this.tabPage1.Controls.Add(this.groupBox1);
			this.tabPage1.Location = new System.Drawing.Point(4, 22);
			this.tabPage1.Name = "tabPage1";
			this.tabPage1.Padding = new System.Windows.Forms.Padding(3);
			this.tabPage1.Size = new System.Drawing.Size(553, 236);
			this.tabPage1.TabIndex = 0;
			this.tabPage1.Text = "Status";
			this.tabPage1.UseVisualStyleBackColor = true;
			// 
			// cmdGetJamStatus
			// 
			this.cmdGetJamStatus.Location = new System.Drawing.Point(384, 133);
			this.cmdGetJamStatus.Name = "cmdGetJamStatus";
			this.cmdGetJamStatus.Size = new System.Drawing.Size(134, 25);
			this.cmdGetJamStatus.TabIndex = 17;
			this.cmdGetJamStatus.Text = "Jam Status";
			this.cmdGetJamStatus.UseVisualStyleBackColor = true;
			this.cmdGetJamStatus.Click += new System.EventHandler(this.cmdGetJamStatus_Click);
			// 
			// cmdPrinterOK
			// 
			this.cmdPrinterOK.Location = new System.Drawing.Point(384, 194);
			this.cmdPrinterOK.Name = "cmdPrinterOK";
			this.cmdPrinterOK.Size = new System.Drawing.Size(134, 24);
			this.cmdPrinterOK.TabIndex = 16;
			this.cmdPrinterOK.Text = "Printer OK?";
			this.cmdPrinterOK.UseVisualStyleBackColor = true;
			this.cmdPrinterOK.Click += new System.EventHandler(this.cmdPrinterOK_Click);
			// 
			// cmdGetTNTStatus
			// 
			this.cmdGetTNTStatus.Location = new System.Drawing.Point(384, 164);
			this.cmdGetTNTStatus.Name = "cmdGetTNTStatus";
			this.cmdGetTNTStatus.Size = new System.Drawing.Size(134, 24);
			this.cmdGetTNTStatus.TabIndex = 15;
			this.cmdGetTNTStatus.Text = "Ticket Not Taken?";
			this.cmdGetTNTStatus.UseVisualStyleBackColor = true;
			this.cmdGetTNTStatus.Click += new System.EventHandler(this.cmdGetTNTStatus_Click);
			// 
			// cmdGetManDeselectStatus
			// 
			this.cmdGetManDeselectStatus.Location = new System.Drawing.Point(384, 103);
			this.cmdGetManDeselectStatus.Name = "cmdGetManDeselectStatus";
			this.cmdGetManDeselectStatus.Size = new System.Drawing.Size(134, 24);
			this.cmdGetManDeselectStatus.TabIndex = 14;
			this.cmdGetManDeselectStatus.Text = "Manual Deselect Status";
			this.cmdGetManDeselectStatus.UseVisualStyleBackColor = true;
			this.cmdGetManDeselectStatus.Click += new System.EventHandler(this.cmdGetManDeselectStatus_Click);
			// 
			// cmdGetLowPaperStatus
			// 
			this.cmdGetLowPaperStatus.Location = new System.Drawing.Point(384, 73);
			this.cmdGetLowPaperStatus.Name = "cmdGetLowPaperStatus";
			this.cmdGetLowPaperStatus.Size = new System.Drawing.Size(134, 24);
			this.cmdGetLowPaperStatus.TabIndex = 13;
			this.cmdGetLowPaperStatus.Text = "Low Paper Status";
			this.cmdGetLowPaperStatus.UseVisualStyleBackColor = true;
			this.cmdGetLowPaperStatus.Click += new System.EventHandler(this.cmdGetLowPaperStatus_Click);
			// 
			// cmdGetOutOfPaperStatus
			// 
			this.cmdGetOutOfPaperStatus.Location = new System.Drawing.Point(384, 43);
			this.cmdGetOutOfPaperStatus.Name = "cmdGetOutOfPaperStatus";
			this.cmdGetOutOfPaperStatus.Size = new System.Drawing.Size(134, 24);
			this.cmdGetOutOfPaperStatus.TabIndex = 12;
			this.cmdGetOutOfPaperStatus.Text = "Out Of Paper Status\r\n";
			this.cmdGetOutOfPaperStatus.UseVisualStyleBackColor = true;
			this.cmdGetOutOfPaperStatus.Click += new System.EventHandler(this.cmdGetOutOfPaperStatus_Click);
			// 
			// cmdGetHeadLeverStatus
			// 
			this.cmdGetHeadLeverStatus.Location = new System.Drawing.Point(384, 13);
			this.cmdGetHeadLeverStatus.Name = "cmdGetHeadLeverStatus";
			this.cmdGetHeadLeverStatus.Size = new System.Drawing.Size(134, 24);
			this.cmdGetHeadLeverStatus.TabIndex = 11;
			this.cmdGetHeadLeverStatus.Text = "Head Lever Status\r\n";
			this.cmdGetHeadLeverStatus.UseVisualStyleBackColor = true;
			this.cmdGetHeadLeverStatus.Click += new System.EventHandler(this.cmdGetHeadLeverStatus_Click);
			// 
			// cmdGetAddressedStatus
			// 
			this.cmdGetAddressedStatus.Location = new System.Drawing.Point(193, 143);
			this.cmdGetAddressedStatus.Name = "cmdGetAddressedStatus";
			this.cmdGetAddressedStatus.Size = new System.Drawing.Size(146, 42);
			this.cmdGetAddressedStatus.TabIndex = 10;
			this.cmdGetAddressedStatus.Text = "GetAddressed Status (Version Number)";
			this.cmdGetAddressedStatus.UseVisualStyleBackColor = true;
			this.cmdGetAddressedStatus.Click += new System.EventHandler(this.cmdGetAddressedStatus_Click);
			// 
			// cmdGetStatus
			// 
			this.cmdGetStatus.Location = new System.Drawing.Point(191, 93);
			this.cmdGetStatus.Name = "cmdGetStatus";
			this.cmdGetStatus.Size = new System.Drawing.Size(148, 25);
			this.cmdGetStatus.TabIndex = 9;
			this.cmdGetStatus.Text = "Get Status\r\n";
			this.cmdGetStatus.UseVisualStyleBackColor = true;
			this.cmdGetStatus.Click += new System.EventHandler(this.cmdGetStatus_Click);
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.Location = new System.Drawing.Point(188, 31);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(149, 13);
			this.label1.TabIndex = 8;
			this.label1.Text = "Status Timeout in Milliseconds\r\n";
			// 
			// txtTimeOut
			// 
			this.txtTimeOut.Location = new System.Drawing.Point(191, 51);
			this.txtTimeOut.Name = "txtTimeOut";
			this.txtTimeOut.Size = new System.Drawing.Size(146, 20);
			this.txtTimeOut.TabIndex = 7;
			this.txtTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			// 
			// groupBox1
			// 
			this.groupBox1.Controls.Add(this.bComplete);
			this.groupBox1.Controls.Add(this.bPHTemp);
			this.groupBox1.Controls.Add(this.bTicketCount);
			this.groupBox1.Controls.Add(this.bExtended);
			this.groupBox1.Controls.Add(this.bNormal);
			this.groupBox1.Controls.Add(this.bShort);
			this.groupBox1.Location = new System.Drawing.Point(20, 31);
			this.groupBox1.Name = "groupBox1";
			this.groupBox1.Size = new System.Drawing.Size(115, 187);
			this.groupBox1.TabIndex = 6;
			this.groupBox1.TabStop = false;
			this.groupBox1.Text = "Status Type";
			// 
			// bComplete
			// 
			this.bComplete.AutoSize = true;
			this.bComplete.Location = new System.Drawing.Point(18, 138);
			this.bComplete.Name = "bComplete";
			this.bComplete.Size = new System.Drawing.Size(69, 17);
			this.bComplete.TabIndex = 5;
			this.bComplete.TabStop = true;
			this.bComplete.Text = "Complete";
			this.bComplete.UseVisualStyleBackColor = true;
			// 
			// bPHTemp
			// 
			this.bPHTemp.AutoSize = true;
			this.bPHTemp.Location = new System.Drawing.Point(18, 115);
			this.bPHTemp.Name = "bPHTemp";
			this.bPHTemp.Size = new System.Drawing.Size(70, 17);
			this.bPHTemp.TabIndex = 4;
			this.bPHTemp.TabStop = true;
			this.bPHTemp.Text = "PH Temp";
			this.bPHTemp.UseVisualStyleBackColor = true;
			// 
			// bTicketCount
			// 
			this.bTicketCount.AutoSize = true;
			this.bTicketCount.Location = new System.Drawing.Point(18, 92);
			this.bTicketCount.Name = "bTicketCount";
			this.bTicketCount.Size = new System.Drawing.Size(86, 17);
			this.bTicketCount.TabIndex = 3;
			this.bTicketCount.TabStop = true;
			this.bTicketCount.Text = "Ticket Count\r\n";
			this.bTicketCount.UseVisualStyleBackColor = true;
			// 
			// bExtended
			// 
			this.bExtended.AutoSize = true;
			this.bExtended.Location = new System.Drawing.Point(18, 69);
			this.bExtended.Name = "bExtended";
			this.bExtended.Size = new System.Drawing.Size(70, 17);
			this.bExtended.TabIndex = 2;
			this.bExtended.TabStop = true;
			this.bExtended.Text = "Extended";
			this.bExtended.UseVisualStyleBackColor = true;
			// 
			// bNormal
			// 
			this.bNormal.AutoSize = true;
			this.bNormal.Location = new System.Drawing.Point(18, 46);
			this.bNormal.Name = "bNormal";
			this.bNormal.Size = new System.Drawing.Size(58, 17);
			this.bNormal.TabIndex = 1;
			this.bNormal.TabStop = true;
			this.bNormal.Text = "Normal";
			this.bNormal.UseVisualStyleBackColor = true;
			// 
			// bShort
			// 
			this.bShort.AutoSize = true;
			this.bShort.Location = new System.Drawing.Point(18, 23);
			this.bShort.Name = "bShort";
			this.bShort.Size = new System.Drawing.Size(50, 17);
			this.bShort.TabIndex = 0;
			this.bShort.TabStop = true;
			this.bShort.Text = "Short";
			this.bShort.UseVisualStyleBackColor = true;
			// 
			// tabPage2
			// 
			this.tabPage2.Controls.Add(this.cmdGetDLLVersion);
			this.tabPage2.Controls.Add(this.cmdGetDriverVersion);
			this.tabPage2.Controls.Add(this.cmdGetLMVersion);
			this.tabPage2.Controls.Add(this.cmdGetProgress);
			this.tabPage2.Controls.Add(this.cmdGetPortName);
			this.tabPage2.Controls.Add(this.cmdGetPrinterName);
			this.tabPage2.Controls.Add(this.cmdGetPrintInPrc);
			this.tabPage2.Location = new System.Drawing.Point(4, 22);
			this.tabPage2.Name = "tabPage2";
			this.tabPage2.Padding = new System.Windows.Forms.Padding(3);
			this.tabPage2.Size = new System.Drawing.Size(553, 236);
			this.tabPage2.TabIndex = 1;
			this.tabPage2.Text = "Misc";
			this.tabPage2.UseVisualStyleBackColor = true;
			// 
			// cmdGetDLLVersion
			// 
			this.cmdGetDLLVersion.Location = new System.Drawing.Point(325, 188);
			this.cmdGetDLLVersion.Name = "cmdGetDLLVersion";
			this.cmdGetDLLVersion.Size = new System.Drawing.Size(118, 27);
			this.cmdGetDLLVersion.TabIndex = 6;
			this.cmdGetDLLVersion.Text = "Get DLL Version\r\n";
			this.cmdGetDLLVersion.UseVisualStyleBackColor = true;
			this.cmdGetDLLVersion.Click += new System.EventHandler(this.cmdGetDLLVersion_Click);
			// 
			// cmdGetDriverVersion
			// 
			this.cmdGetDriverVersion.Location = new System.Drawing.Point(325, 137);
			this.cmdGetDriverVersion.Name = "cmdGetDriverVersion";
			this.cmdGetDriverVersion.Size = new System.Drawing.Size(118, 27);
			this.cmdGetDriverVersion.TabIndex = 5;
			this.cmdGetDriverVersion.Text = "Get Driver Version\r\n";
			this.cmdGetDriverVersion.UseVisualStyleBackColor = true;
			this.cmdGetDriverVersion.Click += new System.EventHandler(this.cmdGetDriverVersion_Click);
			// 
			// cmdGetLMVersion
			// 
			this.cmdGetLMVersion.Location = new System.Drawing.Point(325, 86);
			this.cmdGetLMVersion.Name = "cmdGetLMVersion";
			this.cmdGetLMVersion.Size = new System.Drawing.Size(118, 27);
			this.cmdGetLMVersion.TabIndex = 4;
			this.cmdGetLMVersion.Text = "Get LM Version\r\n";
			this.cmdGetLMVersion.UseVisualStyleBackColor = true;
			this.cmdGetLMVersion.Click += new System.EventHandler(this.cmdGetLMVersion_Click);
			// 
			// cmdGetProgress
			// 
			this.cmdGetProgress.Location = new System.Drawing.Point(325, 39);
			this.cmdGetProgress.Name = "cmdGetProgress";
			this.cmdGetProgress.Size = new System.Drawing.Size(118, 27);
			this.cmdGetProgress.TabIndex = 3;
			this.cmdGetProgress.Text = "Get Progress\r\n";
			this.cmdGetProgress.UseVisualStyleBackColor = true;
			this.cmdGetProgress.Click += new System.EventHandler(this.cmdGetProgress_Click);
			// 
			// cmdGetPortName
			// 
			this.cmdGetPortName.Location = new System.Drawing.Point(98, 137);
			this.cmdGetPortName.Name = "cmdGetPortName";
			this.cmdGetPortName.Size = new System.Drawing.Size(118, 27);
			this.cmdGetPortName.TabIndex = 2;
			this.cmdGetPortName.Text = "Get Port Name\r\n";
			this.cmdGetPortName.UseVisualStyleBackColor = true;
			this.cmdGetPortName.Click += new System.EventHandler(this.cmdGetPortName_Click);
			// 
			// cmdGetPrinterName
			// 
			this.cmdGetPrinterName.Location = new System.Drawing.Point(98, 86);
			this.cmdGetPrinterName.Name = "cmdGetPrinterName";
			this.cmdGetPrinterName.Size = new System.Drawing.Size(118, 27);
			this.cmdGetPrinterName.TabIndex = 1;
			this.cmdGetPrinterName.Text = "Get Printer Name\r\n";
			this.cmdGetPrinterName.UseVisualStyleBackColor = true;
			this.cmdGetPrinterName.Click += new System.EventHandler(this.cmdGetPrinterName_Click);
			// 
			// cmdGetPrintInPrc
			// 
			this.cmdGetPrintInPrc.Location = new System.Drawing.Point(98, 39);
			this.cmdGetPrintInPrc.Name = "cmdGetPrintInPrc";
			this.cmdGetPrintInPrc.Size = new System.Drawing.Size(118, 27);
			this.cmdGetPrintInPrc.TabIndex = 0;
			this.cmdGetPrintInPrc.Text = "Get Print in Progress\r\n";
			this.cmdGetPrintInPrc.UseVisualStyleBackColor = true;
			this.cmdGetPrintInPrc.Click += new System.EventHandler(this.cmdGetPrintInPrc_Click);
			// 
			// tabPage8
			// 
			this.tabPage8.Controls.Add(this.cmdStopTimer);
			this.tabPage8.Controls.Add(this.cmdStartTimer);
			this.tabPage8.Controls.Add(this.txtTimedCount);
			this.tabPage8.Location = new System.Drawing.Point(4, 22);
			this.tabPage8.Name = "tabPage8";
			this.tabPage8.Size = new System.Drawing.Size(553, 236);
			this.tabPage8.TabIndex = 7;
			this.tabPage8.Text = "Test";
			this.tabPage8.UseVisualStyleBackColor = true;
			// 
			// cmdStopTimer
			// 
			this.cmdStopTimer.Location = new System.Drawing.Point(199, 148);
			this.cmdStopTimer.Name = "cmdStopTimer";
			this.cmdStopTimer.Size = new System.Drawing.Size(120, 23);
			this.cmdStopTimer.TabIndex = 2;
			this.cmdStopTimer.Text = "Stop Timed Test\r\n";
			this.cmdStopTimer.UseVisualStyleBackColor = true;
			this.cmdStopTimer.Click += new System.EventHandler(this.cmdStopTimer_Click);
			// 
			// cmdStartTimer
			// 
			this.cmdStartTimer.Location = new System.Drawing.Point(199, 93);
			this.cmdStartTimer.Name = "cmdStartTimer";
			this.cmdStartTimer.Size = new System.Drawing.Size(118, 25);
			this.cmdStartTimer.TabIndex = 1;
			this.cmdStartTimer.Text = "Start Timed Test\r\n";
			this.cmdStartTimer.UseVisualStyleBackColor = true;
			this.cmdStartTimer.Click += new System.EventHandler(this.cmdStartTimer_Click);
			// 
			// txtTimedCount
			// 
			this.txtTimedCount.Location = new System.Drawing.Point(198, 40);
			this.txtTimedCount.Name = "txtTimedCount";
			this.txtTimedCount.Size = new System.Drawing.Size(120, 20);
			this.txtTimedCount.TabIndex = 0;
			// 
			// tabPage3
			// 
			this.tabPage3.Controls.Add(this.btnGetPrinterCompleteStatus);
			this.tabPage3.Controls.Add(this.btnIsPtrPipe);
			this.tabPage3.Controls.Add(this.cmsSetNewPrinter);
			this.tabPage3.Controls.Add(this.txtNewPrinter);
			this.tabPage3.Location = new System.Drawing.Point(4, 22);
			this.tabPage3.Name = "tabPage3";
			this.tabPage3.Size = new System.Drawing.Size(553, 236);
			this.tabPage3.TabIndex = 2;
			this.tabPage3.Text = "Set New Printer";
			this.tabPage3.UseVisualStyleBackColor = true;
			// 
			// btnIsPtrPipe
			// 
			this.btnIsPtrPipe.Location = new System.Drawing.Point(193, 130);
			this.btnIsPtrPipe.Name = "btnIsPtrPipe";
			this.btnIsPtrPipe.Size = new System.Drawing.Size(115, 32);
			this.btnIsPtrPipe.TabIndex = 2;
			this.btnIsPtrPipe.Text = "Is Pipe ?";
			this.btnIsPtrPipe.UseVisualStyleBackColor = true;
			this.btnIsPtrPipe.Click += new System.EventHandler(this.btnIsPtrPipe_Click);
			// 
			// cmsSetNewPrinter
			// 
			this.cmsSetNewPrinter.Location = new System.Drawing.Point(193, 92);
			this.cmsSetNewPrinter.Name = "cmsSetNewPrinter";
			this.cmsSetNewPrinter.Size = new System.Drawing.Size(115, 32);
			this.cmsSetNewPrinter.TabIndex = 1;
			this.cmsSetNewPrinter.Text = "Set New Printer\r\n";
			this.cmsSetNewPrinter.UseVisualStyleBackColor = true;
			this.cmsSetNewPrinter.Click += new System.EventHandler(this.cmsSetNewPrinter_Click);
			// 
			// txtNewPrinter
			// 
			this.txtNewPrinter.Location = new System.Drawing.Point(164, 66);
			this.txtNewPrinter.Name = "txtNewPrinter";
			this.txtNewPrinter.Size = new System.Drawing.Size(175, 20);
			this.txtNewPrinter.TabIndex = 0;
			this.txtNewPrinter.Text = "New Printer Name";
			// 
			// tabPage4
			// 
			this.tabPage4.Controls.Add(this.cmdSetPrtRegistryKey);
			this.tabPage4.Controls.Add(this.cmdSetRegistryKey);
			this.tabPage4.Controls.Add(this.label13);
			this.tabPage4.Controls.Add(this.txtPrinterKeyValue);
			this.tabPage4.Controls.Add(this.label12);
			this.tabPage4.Controls.Add(this.txtKeyValue);
			this.tabPage4.Controls.Add(this.cmbPrinterKeyList);
			this.tabPage4.Controls.Add(this.cmbKeyList);
			this.tabPage4.Controls.Add(this.label9);
			this.tabPage4.Controls.Add(this.label8);
			this.tabPage4.Location = new System.Drawing.Point(4, 22);
			this.tabPage4.Name = "tabPage4";
			this.tabPage4.Size = new System.Drawing.Size(553, 236);
			this.tabPage4.TabIndex = 3;
			this.tabPage4.Text = "Set Registry";
			this.tabPage4.UseVisualStyleBackColor = true;
			// 
			// cmdSetPrtRegistryKey
			// 
			this.cmdSetPrtRegistryKey.Location = new System.Drawing.Point(341, 136);
			this.cmdSetPrtRegistryKey.Name = "cmdSetPrtRegistryKey";
			this.cmdSetPrtRegistryKey.Size = new System.Drawing.Size(136, 30);
			this.cmdSetPrtRegistryKey.TabIndex = 10;
			this.cmdSetPrtRegistryKey.Text = "Set Prt Registry Key\r\n";
			this.cmdSetPrtRegistryKey.UseVisualStyleBackColor = true;
			this.cmdSetPrtRegistryKey.Click += new System.EventHandler(this.cmdSetPrtRegistryKey_Click);
			// 
			// cmdSetRegistryKey
			// 
			this.cmdSetRegistryKey.Location = new System.Drawing.Point(78, 136);
			this.cmdSetRegistryKey.Name = "cmdSetRegistryKey";
			this.cmdSetRegistryKey.Size = new System.Drawing.Size(137, 30);
			this.cmdSetRegistryKey.TabIndex = 9;
			this.cmdSetRegistryKey.Text = "Set LM Registry Key\r\n";
			this.cmdSetRegistryKey.UseVisualStyleBackColor = true;
			this.cmdSetRegistryKey.Click += new System.EventHandler(this.cmdSetRegistryKey_Click);
			// 
			// label13
			// 
			this.label13.AutoSize = true;
			this.label13.Location = new System.Drawing.Point(311, 81);
			this.label13.Name = "label13";
			this.label13.Size = new System.Drawing.Size(65, 26);
			this.label13.TabIndex = 8;
			this.label13.Text = "Value to Set\r\n\r\n";
			// 
			// txtPrinterKeyValue
			// 
			this.txtPrinterKeyValue.Location = new System.Drawing.Point(382, 78);
			this.txtPrinterKeyValue.Name = "txtPrinterKeyValue";
			this.txtPrinterKeyValue.Size = new System.Drawing.Size(41, 20);
			this.txtPrinterKeyValue.TabIndex = 7;
			// 
			// label12
			// 
			this.label12.AutoSize = true;
			this.label12.Location = new System.Drawing.Point(45, 81);
			this.label12.Name = "label12";
			this.label12.Size = new System.Drawing.Size(65, 13);
			this.label12.TabIndex = 6;
			this.label12.Text = "Value to Set\r\n";
			// 
			// txtKeyValue
			// 
			this.txtKeyValue.Location = new System.Drawing.Point(116, 78);
			this.txtKeyValue.Name = "txtKeyValue";
			this.txtKeyValue.Size = new System.Drawing.Size(41, 20);
			this.txtKeyValue.TabIndex = 4;
			// 
			// cmbPrinterKeyList
			// 
			this.cmbPrinterKeyList.FormattingEnabled = true;
			this.cmbPrinterKeyList.Location = new System.Drawing.Point(288, 30);
			this.cmbPrinterKeyList.Name = "cmbPrinterKeyList";
			this.cmbPrinterKeyList.Size = new System.Drawing.Size(245, 21);
			this.cmbPrinterKeyList.TabIndex = 3;
			this.cmbPrinterKeyList.Text = "None Selected";
			// 
			// cmbKeyList
			// 
			this.cmbKeyList.FormattingEnabled = true;
			this.cmbKeyList.Location = new System.Drawing.Point(19, 30);
			this.cmbKeyList.Name = "cmbKeyList";
			this.cmbKeyList.Size = new System.Drawing.Size(245, 21);
			this.cmbKeyList.TabIndex = 2;
			this.cmbKeyList.Text = "None Selected";
			// 
			// label9
			// 
			this.label9.AutoSize = true;
			this.label9.Location = new System.Drawing.Point(350, 14);
			this.label9.Name = "label9";
			this.label9.Size = new System.Drawing.Size(118, 13);
			this.label9.TabIndex = 1;
			this.label9.Text = "Printer Registry Key Set\r\n";
			// 
			// label8
			// 
			this.label8.AutoSize = true;
			this.label8.Location = new System.Drawing.Point(50, 14);
			this.label8.Name = "label8";
			this.label8.Size = new System.Drawing.Size(133, 13);
			this.label8.TabIndex = 0;
			this.label8.Text = "Language Monitor Key Set\r\n";
			// 
			// tabPage5
			// 
			this.tabPage5.Controls.Add(this.cmdSetFormSizePrint);
			this.tabPage5.Controls.Add(this.cmdSetFormSize);
			this.tabPage5.Controls.Add(this.txtActualLength);
			this.tabPage5.Controls.Add(this.txtActualWidth);
			this.tabPage5.Controls.Add(this.txtDesiredLength);
			this.tabPage5.Controls.Add(this.txtDesiredWidth);
			this.tabPage5.Controls.Add(this.label16);
			this.tabPage5.Controls.Add(this.label15);
			this.tabPage5.Controls.Add(this.label14);
			this.tabPage5.Controls.Add(this.label11);
			this.tabPage5.Location = new System.Drawing.Point(4, 22);
			this.tabPage5.Name = "tabPage5";
			this.tabPage5.Size = new System.Drawing.Size(553, 236);
			this.tabPage5.TabIndex = 4;
			this.tabPage5.Text = "Form Size";
			this.tabPage5.UseVisualStyleBackColor = true;
			// 
			// cmdSetFormSizePrint
			// 
			this.cmdSetFormSizePrint.Location = new System.Drawing.Point(117, 163);
			this.cmdSetFormSizePrint.Name = "cmdSetFormSizePrint";
			this.cmdSetFormSizePrint.Size = new System.Drawing.Size(112, 23);
			this.cmdSetFormSizePrint.TabIndex = 9;
			this.cmdSetFormSizePrint.Text = "Print Test\r\n";
			this.cmdSetFormSizePrint.UseVisualStyleBackColor = true;
			this.cmdSetFormSizePrint.Click += new System.EventHandler(this.cmdSetFormSizePrint_Click);
			// 
			// cmdSetFormSize
			// 
			this.cmdSetFormSize.Location = new System.Drawing.Point(117, 115);
			this.cmdSetFormSize.Name = "cmdSetFormSize";
			this.cmdSetFormSize.Size = new System.Drawing.Size(112, 23);
			this.cmdSetFormSize.TabIndex = 8;
			this.cmdSetFormSize.Text = "Set Form Size\r\n";
			this.cmdSetFormSize.UseVisualStyleBackColor = true;
			this.cmdSetFormSize.Click += new System.EventHandler(this.cmdSetFormSize_Click);
			// 
			// txtActualLength
			// 
			this.txtActualLength.Location = new System.Drawing.Point(361, 63);
			this.txtActualLength.Name = "txtActualLength";
			this.txtActualLength.Size = new System.Drawing.Size(112, 20);
			this.txtActualLength.TabIndex = 7;
			// 
			// txtActualWidth
			// 
			this.txtActualWidth.Location = new System.Drawing.Point(361, 25);
			this.txtActualWidth.Name = "txtActualWidth";
			this.txtActualWidth.Size = new System.Drawing.Size(112, 20);
			this.txtActualWidth.TabIndex = 6;
			// 
			// txtDesiredLength
			// 
			this.txtDesiredLength.Location = new System.Drawing.Point(117, 63);
			this.txtDesiredLength.Name = "txtDesiredLength";
			this.txtDesiredLength.Size = new System.Drawing.Size(112, 20);
			this.txtDesiredLength.TabIndex = 5;
			// 
			// txtDesiredWidth
			// 
			this.txtDesiredWidth.Location = new System.Drawing.Point(117, 24);
			this.txtDesiredWidth.Name = "txtDesiredWidth";
			this.txtDesiredWidth.Size = new System.Drawing.Size(112, 20);
			this.txtDesiredWidth.TabIndex = 4;
			// 
			// label16
			// 
			this.label16.AutoSize = true;
			this.label16.Location = new System.Drawing.Point(282, 66);
			this.label16.Name = "label16";
			this.label16.Size = new System.Drawing.Size(73, 13);
			this.label16.TabIndex = 3;
			this.label16.Text = "Actual Length\r\n";
			// 
			// label15
			// 
			this.label15.AutoSize = true;
			this.label15.Location = new System.Drawing.Point(287, 28);
			this.label15.Name = "label15";
			this.label15.Size = new System.Drawing.Size(68, 13);
			this.label15.TabIndex = 2;
			this.label15.Text = "Actual Width\r\n";
			// 
			// label14
			// 
			this.label14.AutoSize = true;
			this.label14.Location = new System.Drawing.Point(32, 66);
			this.label14.Name = "label14";
			this.label14.Size = new System.Drawing.Size(79, 26);
			this.label14.TabIndex = 1;
			this.label14.Text = "Desired Length\r\n\r\n";
			// 
			// label11
			// 
			this.label11.AutoSize = true;
			this.label11.Location = new System.Drawing.Point(37, 27);
			this.label11.Name = "label11";
			this.label11.Size = new System.Drawing.Size(74, 13);
			this.label11.TabIndex = 0;
			this.label11.Text = "Desired Width\r\n";
			// 
			// tabPage6
			// 
			this.tabPage6.Controls.Add(this.cmdOrientPrint);
			this.tabPage6.Controls.Add(this.cmdSetOrientMode);
			this.tabPage6.Controls.Add(this.bOrientLandscape);
			this.tabPage6.Controls.Add(this.bOrientPortrait);
			this.tabPage6.Location = new System.Drawing.Point(4, 22);
			this.tabPage6.Name = "tabPage6";
			this.tabPage6.Size = new System.Drawing.Size(553, 236);
			this.tabPage6.TabIndex = 5;
			this.tabPage6.Text = "Orientation";
			this.tabPage6.UseVisualStyleBackColor = true;
			// 
			// cmdOrientPrint
			// 
			this.cmdOrientPrint.Location = new System.Drawing.Point(111, 164);
			this.cmdOrientPrint.Name = "cmdOrientPrint";
			this.cmdOrientPrint.Size = new System.Drawing.Size(146, 32);
			this.cmdOrientPrint.TabIndex = 3;
			this.cmdOrientPrint.Text = "Print Test\r\n";
			this.cmdOrientPrint.UseVisualStyleBackColor = true;
			this.cmdOrientPrint.Click += new System.EventHandler(this.cmdOrientPrint_Click);
			// 
			// cmdSetOrientMode
			// 
			this.cmdSetOrientMode.Location = new System.Drawing.Point(111, 112);
			this.cmdSetOrientMode.Name = "cmdSetOrientMode";
			this.cmdSetOrientMode.Size = new System.Drawing.Size(148, 29);
			this.cmdSetOrientMode.TabIndex = 2;
			this.cmdSetOrientMode.Text = "Set Orientation\r\n";
			this.cmdSetOrientMode.UseVisualStyleBackColor = true;
			this.cmdSetOrientMode.Click += new System.EventHandler(this.cmdSetOrientMode_Click);
			// 
			// bOrientLandscape
			// 
			this.bOrientLandscape.AutoSize = true;
			this.bOrientLandscape.Location = new System.Drawing.Point(111, 69);
			this.bOrientLandscape.Name = "bOrientLandscape";
			this.bOrientLandscape.Size = new System.Drawing.Size(105, 17);
			this.bOrientLandscape.TabIndex = 1;
			this.bOrientLandscape.TabStop = true;
			this.bOrientLandscape.Text = "LandscapeMode\r\n";
			this.bOrientLandscape.UseVisualStyleBackColor = true;
			// 
			// bOrientPortrait
			// 
			this.bOrientPortrait.AutoSize = true;
			this.bOrientPortrait.Location = new System.Drawing.Point(111, 35);
			this.bOrientPortrait.Name = "bOrientPortrait";
			this.bOrientPortrait.Size = new System.Drawing.Size(88, 17);
			this.bOrientPortrait.TabIndex = 0;
			this.bOrientPortrait.TabStop = true;
			this.bOrientPortrait.Text = "Portrait Mode\r\n";
			this.bOrientPortrait.UseVisualStyleBackColor = true;
			// 
			// tabPage7
			// 
			this.tabPage7.Controls.Add(this.cmdCutPacketTest);
			this.tabPage7.Controls.Add(this.groupBox2);
			this.tabPage7.Location = new System.Drawing.Point(4, 22);
			this.tabPage7.Name = "tabPage7";
			this.tabPage7.Size = new System.Drawing.Size(553, 236);
			this.tabPage7.TabIndex = 6;
			this.tabPage7.Text = "Cut Packeting";
			this.tabPage7.UseVisualStyleBackColor = true;
			// 
			// cmdCutPacketTest
			// 
			this.cmdCutPacketTest.Location = new System.Drawing.Point(304, 81);
			this.cmdCutPacketTest.Name = "cmdCutPacketTest";
			this.cmdCutPacketTest.Size = new System.Drawing.Size(114, 37);
			this.cmdCutPacketTest.TabIndex = 2;
			this.cmdCutPacketTest.Text = "Cut Packeting Test";
			this.cmdCutPacketTest.UseVisualStyleBackColor = true;
			this.cmdCutPacketTest.Click += new System.EventHandler(this.cmdCutPacketTest_Click);
			// 
			// groupBox2
			// 
			this.groupBox2.Controls.Add(this.bEvery4th);
			this.groupBox2.Controls.Add(this.bCutDisable);
			this.groupBox2.Controls.Add(this.bCutLast);
			this.groupBox2.Controls.Add(this.bEvery5th);
			this.groupBox2.Controls.Add(this.bEveryThird);
			this.groupBox2.Controls.Add(this.bEvery2nd);
			this.groupBox2.Controls.Add(this.bCutAll);
			this.groupBox2.Location = new System.Drawing.Point(33, 16);
			this.groupBox2.Name = "groupBox2";
			this.groupBox2.Size = new System.Drawing.Size(150, 187);
			this.groupBox2.TabIndex = 1;
			this.groupBox2.TabStop = false;
			this.groupBox2.Text = "Cut Packeting";
			// 
			// bEvery4th
			// 
			this.bEvery4th.AutoSize = true;
			this.bEvery4th.Location = new System.Drawing.Point(17, 88);
			this.bEvery4th.Name = "bEvery4th";
			this.bEvery4th.Size = new System.Drawing.Size(89, 17);
			this.bEvery4th.TabIndex = 7;
			this.bEvery4th.TabStop = true;
			this.bEvery4th.Text = "Cut Every 4th\r\n";
			this.bEvery4th.UseVisualStyleBackColor = true;
			// 
			// bCutDisable
			// 
			this.bCutDisable.AutoSize = true;
			this.bCutDisable.Location = new System.Drawing.Point(17, 157);
			this.bCutDisable.Name = "bCutDisable";
			this.bCutDisable.Size = new System.Drawing.Size(79, 17);
			this.bCutDisable.TabIndex = 6;
			this.bCutDisable.TabStop = true;
			this.bCutDisable.Text = "Disable Cut\r\n";
			this.bCutDisable.UseVisualStyleBackColor = true;
			// 
			// bCutLast
			// 
			this.bCutLast.AutoSize = true;
			this.bCutLast.Location = new System.Drawing.Point(17, 134);
			this.bCutLast.Name = "bCutLast";
			this.bCutLast.Size = new System.Drawing.Size(64, 17);
			this.bCutLast.TabIndex = 5;
			this.bCutLast.TabStop = true;
			this.bCutLast.Text = "Cut Last\r\n";
			this.bCutLast.UseVisualStyleBackColor = true;
			// 
			// bEvery5th
			// 
			this.bEvery5th.AutoSize = true;
			this.bEvery5th.Location = new System.Drawing.Point(17, 111);
			this.bEvery5th.Name = "bEvery5th";
			this.bEvery5th.Size = new System.Drawing.Size(89, 17);
			this.bEvery5th.TabIndex = 4;
			this.bEvery5th.TabStop = true;
			this.bEvery5th.Text = "Cut Every 5th\r\n";
			this.bEvery5th.UseVisualStyleBackColor = true;
			// 
			// bEveryThird
			// 
			this.bEveryThird.AutoSize = true;
			this.bEveryThird.Location = new System.Drawing.Point(17, 65);
			this.bEveryThird.Name = "bEveryThird";
			this.bEveryThird.Size = new System.Drawing.Size(89, 17);
			this.bEveryThird.TabIndex = 2;
			this.bEveryThird.TabStop = true;
			this.bEveryThird.Text = "Cut Every 3rd\r\n";
			this.bEveryThird.UseVisualStyleBackColor = true;
			// 
			// bEvery2nd
			// 
			this.bEvery2nd.AutoSize = true;
			this.bEvery2nd.Location = new System.Drawing.Point(17, 42);
			this.bEvery2nd.Name = "bEvery2nd";
			this.bEvery2nd.Size = new System.Drawing.Size(92, 17);
			this.bEvery2nd.TabIndex = 1;
			this.bEvery2nd.TabStop = true;
			this.bEvery2nd.Text = "Cut Every 2nd";
			this.bEvery2nd.UseVisualStyleBackColor = true;
			// 
			// bCutAll
			// 
			this.bCutAll.AutoSize = true;
			this.bCutAll.Location = new System.Drawing.Point(17, 19);
			this.bCutAll.Name = "bCutAll";
			this.bCutAll.Size = new System.Drawing.Size(104, 17);
			this.bCutAll.TabIndex = 0;
			this.bCutAll.TabStop = true;
			this.bCutAll.Text = "Cut Every Ticket";
			this.bCutAll.UseVisualStyleBackColor = true;
			// 
			// tabPage9
			// 
			this.tabPage9.Controls.Add(this.txtRFIDWriteTag);
			this.tabPage9.Controls.Add(this.txtRFIDReadTag);
			this.tabPage9.Controls.Add(this.grpRFIDCustomCommand);
			this.tabPage9.Controls.Add(this.cmdRFIDWriteTag);
			this.tabPage9.Controls.Add(this.cmdRFIDReadTag);
			this.tabPage9.Controls.Add(this.cmdReadRFIDStock);
			this.tabPage9.Location = new System.Drawing.Point(4, 22);
			this.tabPage9.Name = "tabPage9";
			this.tabPage9.Size = new System.Drawing.Size(553, 236);
			this.tabPage9.TabIndex = 8;
			this.tabPage9.Text = "RFID";
			this.tabPage9.UseVisualStyleBackColor = true;
			// 
			// txtRFIDWriteTag
			// 
			this.txtRFIDWriteTag.Location = new System.Drawing.Point(141, 113);
			this.txtRFIDWriteTag.Name = "txtRFIDWriteTag";
			this.txtRFIDWriteTag.Size = new System.Drawing.Size(402, 20);
			this.txtRFIDWriteTag.TabIndex = 7;
			this.txtRFIDWriteTag.Text = "E,0,10,0123456789";
			// 
			// txtRFIDReadTag
			// 
			this.txtRFIDReadTag.Location = new System.Drawing.Point(141, 45);
			this.txtRFIDReadTag.Name = "txtRFIDReadTag";
			this.txtRFIDReadTag.Size = new System.Drawing.Size(402, 20);
			this.txtRFIDReadTag.TabIndex = 6;
			this.txtRFIDReadTag.Text = "E,0,128";
			// 
			// grpRFIDCustomCommand
			// 
			this.grpRFIDCustomCommand.Controls.Add(this.lblRFIDCustomRequest);
			this.grpRFIDCustomCommand.Controls.Add(this.txtRFIDCustomRequest);
			this.grpRFIDCustomCommand.Controls.Add(this.cmdRFIDCustomRequest);
			this.grpRFIDCustomCommand.Location = new System.Drawing.Point(5, 184);
			this.grpRFIDCustomCommand.Name = "grpRFIDCustomCommand";
			this.grpRFIDCustomCommand.Size = new System.Drawing.Size(544, 49);
			this.grpRFIDCustomCommand.TabIndex = 4;
			this.grpRFIDCustomCommand.TabStop = false;
			this.grpRFIDCustomCommand.Text = "Custom Command";
			// 
			// lblRFIDCustomRequest
			// 
			this.lblRFIDCustomRequest.AutoSize = true;
			this.lblRFIDCustomRequest.Location = new System.Drawing.Point(157, 24);
			this.lblRFIDCustomRequest.Name = "lblRFIDCustomRequest";
			this.lblRFIDCustomRequest.Size = new System.Drawing.Size(57, 13);
			this.lblRFIDCustomRequest.TabIndex = 6;
			this.lblRFIDCustomRequest.Text = "Esc (0x1b)";
			this.lblRFIDCustomRequest.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// txtRFIDCustomRequest
			// 
			this.txtRFIDCustomRequest.Location = new System.Drawing.Point(220, 21);
			this.txtRFIDCustomRequest.Name = "txtRFIDCustomRequest";
			this.txtRFIDCustomRequest.Size = new System.Drawing.Size(318, 20);
			this.txtRFIDCustomRequest.TabIndex = 5;
			this.txtRFIDCustomRequest.Text = "RFS000";
			// 
			// cmdRFIDCustomRequest
			// 
			this.cmdRFIDCustomRequest.Location = new System.Drawing.Point(14, 19);
			this.cmdRFIDCustomRequest.Name = "cmdRFIDCustomRequest";
			this.cmdRFIDCustomRequest.Size = new System.Drawing.Size(116, 23);
			this.cmdRFIDCustomRequest.TabIndex = 4;
			this.cmdRFIDCustomRequest.Text = "Send";
			this.cmdRFIDCustomRequest.UseVisualStyleBackColor = true;
			this.cmdRFIDCustomRequest.Click += new System.EventHandler(this.cmdRFIDCustomRequest_Click);
			// 
			// cmdRFIDWriteTag
			// 
			this.cmdRFIDWriteTag.Location = new System.Drawing.Point(3, 111);
			this.cmdRFIDWriteTag.Name = "cmdRFIDWriteTag";
			this.cmdRFIDWriteTag.Size = new System.Drawing.Size(130, 23);
			this.cmdRFIDWriteTag.TabIndex = 2;
			this.cmdRFIDWriteTag.Text = "Write Tag";
			this.cmdRFIDWriteTag.UseVisualStyleBackColor = true;
			this.cmdRFIDWriteTag.Click += new System.EventHandler(this.cmdRFIDWriteTag_Click);
			// 
			// cmdRFIDReadTag
			// 
			this.cmdRFIDReadTag.Location = new System.Drawing.Point(5, 42);
			this.cmdRFIDReadTag.Name = "cmdRFIDReadTag";
			this.cmdRFIDReadTag.Size = new System.Drawing.Size(130, 23);
			this.cmdRFIDReadTag.TabIndex = 1;
			this.cmdRFIDReadTag.Text = "Read Tag";
			this.cmdRFIDReadTag.UseVisualStyleBackColor = true;
			this.cmdRFIDReadTag.Click += new System.EventHandler(this.cmdRFIDReadTag_Click);
			// 
			// cmdReadRFIDStock
			// 
			this.cmdReadRFIDStock.Location = new System.Drawing.Point(5, 13);
			this.cmdReadRFIDStock.Name = "cmdReadRFIDStock";
			this.cmdReadRFIDStock.Size = new System.Drawing.Size(130, 23);
			this.cmdReadRFIDStock.TabIndex = 0;
			this.cmdReadRFIDStock.Text = "Read Stock Status";
			this.cmdReadRFIDStock.UseVisualStyleBackColor = true;
			this.cmdReadRFIDStock.Click += new System.EventHandler(this.cmdReadRFIDStock_Click);
			// 
			// txtPrinterName
			// 
			this.txtPrinterName.Location = new System.Drawing.Point(27, 307);
			this.txtPrinterName.Name = "txtPrinterName";
			this.txtPrinterName.Size = new System.Drawing.Size(135, 20);
			this.txtPrinterName.TabIndex = 1;
			// 
			// txtRawStatus
			// 
			this.txtRawStatus.Location = new System.Drawing.Point(27, 347);
			this.txtRawStatus.Multiline = true;
			this.txtRawStatus.Name = "txtRawStatus";
			this.txtRawStatus.Size = new System.Drawing.Size(549, 42);
			this.txtRawStatus.TabIndex = 2;
			// 
			// label2
			// 
			this.label2.AutoSize = true;
			this.label2.Location = new System.Drawing.Point(29, 291);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(68, 13);
			this.label2.TabIndex = 3;
			this.label2.Text = "Printer Name";
			// 
			// txtAsciiStatus
			// 
			this.txtAsciiStatus.Location = new System.Drawing.Point(28, 408);
			this.txtAsciiStatus.Name = "txtAsciiStatus";
			this.txtAsciiStatus.Size = new System.Drawing.Size(548, 20);
			this.txtAsciiStatus.TabIndex = 4;
			// 
			// txtVersion
			// 
			this.txtVersion.Location = new System.Drawing.Point(125, 454);
			this.txtVersion.Name = "txtVersion";
			this.txtVersion.Size = new System.Drawing.Size(135, 20);
			this.txtVersion.TabIndex = 5;
			// 
			// txtCode
			// 
			this.txtCode.Location = new System.Drawing.Point(125, 495);
			this.txtCode.Name = "txtCode";
			this.txtCode.Size = new System.Drawing.Size(135, 20);
			this.txtCode.TabIndex = 6;
			// 
			// txtBits
			// 
			this.txtBits.Location = new System.Drawing.Point(125, 535);
			this.txtBits.Name = "txtBits";
			this.txtBits.Size = new System.Drawing.Size(135, 20);
			this.txtBits.TabIndex = 7;
			// 
			// txtLength
			// 
			this.txtLength.Location = new System.Drawing.Point(125, 575);
			this.txtLength.Name = "txtLength";
			this.txtLength.Size = new System.Drawing.Size(135, 20);
			this.txtLength.TabIndex = 8;
			// 
			// txtTemp
			// 
			this.txtTemp.Location = new System.Drawing.Point(441, 454);
			this.txtTemp.Name = "txtTemp";
			this.txtTemp.Size = new System.Drawing.Size(135, 20);
			this.txtTemp.TabIndex = 9;
			// 
			// txtCount
			// 
			this.txtCount.Location = new System.Drawing.Point(441, 495);
			this.txtCount.Name = "txtCount";
			this.txtCount.Size = new System.Drawing.Size(135, 20);
			this.txtCount.TabIndex = 10;
			// 
			// txtErrorCode
			// 
			this.txtErrorCode.Location = new System.Drawing.Point(441, 535);
			this.txtErrorCode.Name = "txtErrorCode";
			this.txtErrorCode.Size = new System.Drawing.Size(135, 20);
			this.txtErrorCode.TabIndex = 11;
			// 
			// txtReady
			// 
			this.txtReady.Location = new System.Drawing.Point(399, 575);
			this.txtReady.Name = "txtReady";
			this.txtReady.Size = new System.Drawing.Size(177, 20);
			this.txtReady.TabIndex = 12;
			// 
			// label3
			// 
			this.label3.AutoSize = true;
			this.label3.Location = new System.Drawing.Point(77, 457);
			this.label3.Name = "label3";
			this.label3.Size = new System.Drawing.Size(42, 13);
			this.label3.TabIndex = 13;
			this.label3.Text = "Version\r\n";
			// 
			// label4
			// 
			this.label4.AutoSize = true;
			this.label4.Location = new System.Drawing.Point(43, 498);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(76, 13);
			this.label4.TabIndex = 14;
			this.label4.Text = "Type of Status\r\n";
			// 
			// label5
			// 
			this.label5.AutoSize = true;
			this.label5.Location = new System.Drawing.Point(62, 538);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(57, 13);
			this.label5.TabIndex = 15;
			this.label5.Text = "Status Bits\r\n";
			// 
			// label6
			// 
			this.label6.AutoSize = true;
			this.label6.Location = new System.Drawing.Point(58, 578);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(57, 13);
			this.label6.TabIndex = 16;
			this.label6.Text = "Form Type\r\n";
			// 
			// label7
			// 
			this.label7.AutoSize = true;
			this.label7.Location = new System.Drawing.Point(339, 457);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(96, 13);
			this.label7.TabIndex = 17;
			this.label7.Text = "Head Temperature\r\n";
			// 
			// label10
			// 
			this.label10.AutoSize = true;
			this.label10.Location = new System.Drawing.Point(377, 498);
			this.label10.Name = "label10";
			this.label10.Size = new System.Drawing.Size(58, 13);
			this.label10.TabIndex = 18;
			this.label10.Text = "Doc Count\r\n";
			// 
			// lable11
			// 
			this.lable11.AutoSize = true;
			this.lable11.Location = new System.Drawing.Point(406, 538);
			this.lable11.Name = "lable11";
			this.lable11.Size = new System.Drawing.Size(29, 13);
			this.lable11.TabIndex = 19;
			this.lable11.Text = "Error\r\n";
			// 
			// timer1
			// 
			this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
			// 
			// btnGetPrinterCompleteStatus
			// 
			this.btnGetPrinterCompleteStatus.Location = new System.Drawing.Point(193, 168);
			this.btnGetPrinterCompleteStatus.Name = "btnGetPrinterCompleteStatus";
			this.btnGetPrinterCompleteStatus.Size = new System.Drawing.Size(115, 32);
			this.btnGetPrinterCompleteStatus.TabIndex = 3;
			this.btnGetPrinterCompleteStatus.Text = "Get Complete Status";
			this.btnGetPrinterCompleteStatus.UseVisualStyleBackColor = true;
			this.btnGetPrinterCompleteStatus.Click += new System.EventHandler(this.btnGetPrinterCompleteStatus_Click);
			// 
			// CSGetStatusOnlyForm
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(604, 616);
			this.Controls.Add(this.lable11);
			this.Controls.Add(this.label10);
			this.Controls.Add(this.label7);
			this.Controls.Add(this.label6);
			this.Controls.Add(this.label5);
			this.Controls.Add(this.label4);
			this.Controls.Add(this.label3);
			this.Controls.Add(this.txtReady);
			this.Controls.Add(this.txtErrorCode);
			this.Controls.Add(this.txtCount);
			this.Controls.Add(this.txtTemp);
			this.Controls.Add(this.txtLength);
			this.Controls.Add(this.txtBits);
			this.Controls.Add(this.txtCode);
			this.Controls.Add(this.txtVersion);
			this.Controls.Add(this.txtAsciiStatus);
			this.Controls.Add(this.label2);
			this.Controls.Add(this.txtRawStatus);
			this.Controls.Add(this.txtPrinterName);
			this.Controls.Add(this.tabControl1);
			this.Name = "CSGetStatusOnlyForm";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "C# Get Status Demo (V2.0.0.9 2018-10-23)";
			this.Load += new System.EventHandler(this.CSGetStatusOnlyForm_Load);
			this.tabControl1.ResumeLayout(false);
			this.tabPage1.ResumeLayout(false);
			this.tabPage1.PerformLayout();
			this.groupBox1.ResumeLayout(false);
			this.groupBox1.PerformLayout();
			this.tabPage2.ResumeLayout(false);
			this.tabPage8.ResumeLayout(false);
			this.tabPage8.PerformLayout();
			this.tabPage3.ResumeLayout(false);
			this.tabPage3.PerformLayout();
			this.tabPage4.ResumeLayout(false);
			this.tabPage4.PerformLayout();
			this.tabPage5.ResumeLayout(false);
			this.tabPage5.PerformLayout();
			this.tabPage6.ResumeLayout(false);
			this.tabPage6.PerformLayout();
			this.tabPage7.ResumeLayout(false);
			this.groupBox2.ResumeLayout(false);
			this.groupBox2.PerformLayout();
			this.tabPage9.ResumeLayout(false);
			this.tabPage9.PerformLayout();
			this.grpRFIDCustomCommand.ResumeLayout(false);
			this.grpRFIDCustomCommand.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();

        }
		#endregion

        /// <summary>
        /// Container that owns timer1; it is created in InitializeComponent and disposed in
        /// Dispose.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Builds all controls and wires their events; defaults such as the checked radio buttons
        /// and the combo items are filled later, in the Load handler.
        /// </summary>
        public CSGetStatusOnlyForm()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Shares GetStatusGeneral with the timed test, so a button press and a timer tick run the
        /// same request.
        /// </summary>
        private void cmdGetStatus_Click(object sender, EventArgs e)
        {
            GetStatusGeneral();
        }

        /// <summary>
        /// Requests one status reply from the library, of the type chosen by the radio buttons,
        /// then fills the raw, character and parsed boxes. A nonzero return code is shown in a
        /// message box, and the boxes then keep only the pending message.
        /// </summary>
        public void GetStatusGeneral()
        {
            // Starts at the short status type, so the request is still valid when no radio button
            // is checked.
            int StatusType = VBGetStatusOnlyLM.VBMisc.PA_STAT_SHORT;
            int Result, Count;
            string Temp;
            string Temp2;
            // The library writes at most 1024 bytes into Data and puts the number it wrote into
            // DataLength[0]; a one-element array is used so the count can come back from the call.
            byte[] Data = new byte[1024];
            int[] DataLength = new int[1];

            // Clears the previous results first, so stale parsed fields never sit next to a new
            // reply.
            Clear_Fields();

            int ActualLength;

            ParseStatus StatusStructure;

            // Plain if statements rather than else-if: because the buttons are exclusive, at most
            // one is true, and the last true test decides the type.
            if (bShort.Checked)
                StatusType = VBGetStatusOnlyLM.VBMisc.PA_STAT_SHORT;
            if (bNormal.Checked)
                StatusType = VBGetStatusOnlyLM.VBMisc.PA_STAT_NORMAL;
            if (bExtended.Checked)
                StatusType = VBGetStatusOnlyLM.VBMisc.PA_STAT_EXTENDED;
            if (bTicketCount.Checked)
                StatusType = VBGetStatusOnlyLM.VBMisc.PA_STAT_COUNT;
            if (bPHTemp.Checked)
                StatusType = VBGetStatusOnlyLM.VBMisc.PA_STAT_TEMPERATURE;
            if (bComplete.Checked)
                StatusType = VBGetStatusOnlyLM.VBMisc.PA_STAT_COMPLETE;

            // Shows which request is in flight; the default branch returns before the library is
            // called, so an unknown type never reaches paLMGetStatus.
            switch (StatusType)
            {
                case VBGetStatusOnlyLM.VBMisc.PA_STAT_SHORT:
                    txtRawStatus.Text = "Short Status Pending ................";
                    break;
                case VBGetStatusOnlyLM.VBMisc.PA_STAT_NORMAL:
                    txtRawStatus.Text = "Normal Status Pending ................";
                    break;
                case VBGetStatusOnlyLM.VBMisc.PA_STAT_EXTENDED:
                    txtRawStatus.Text = "Extended Status Pending ................";
                    break;
                case VBGetStatusOnlyLM.VBMisc.PA_STAT_COUNT:
                    txtRawStatus.Text = "Ticket Count Pending ................";
                    break;
                case VBGetStatusOnlyLM.VBMisc.PA_STAT_TEMPERATURE:
                    txtRawStatus.Text = "Print Head temperature Pending ................";
                    break;
                case VBGetStatusOnlyLM.VBMisc.PA_STAT_FORMLENGTH:
                    txtRawStatus.Text = "Forms length Pending ................";
                    break;
                case VBGetStatusOnlyLM.VBMisc.PA_STAT_COMPLETE:
                    txtRawStatus.Text = "Complete Pending ................";
                    break;
                default:
                    txtRawStatus.Text = "Illegal Status request ................";
                    return;
            }

            // Lets the pending text paint before the library call, which holds the UI thread until
            // it returns.
            Application.DoEvents();

            // The 1024 passed here matches the size of Data; both must change together.
            Result = paUtils.paLMGetStatus(StatusType, Data, 1024, DataLength);

            // The count the library reported, not the buffer size, limits every later loop and the
            // parse.
            ActualLength = DataLength[0];
            if (Result == 0)
            {
                Temp = "";
                Temp2 = "";

                // Builds two views of each byte: hex with a trailing space, and the character
                // itself, with zero bytes shown as a dot. For example, bytes 41 00 42 give "41 00
                // 42 " and "A.B".
                for (Count = 0; Count <= ActualLength - 1; Count++)
                {
                    Temp += string.Format("{0:x2} ", Data[Count]);
                    if (Data[Count] > 0)
                        Temp2 = Temp2 + System.Convert.ToChar(Data[Count]);
                    else
                        Temp2 = Temp2 + '.';
                }
                txtRawStatus.Text = Temp;
                txtAsciiStatus.Text = Temp2;

                // A fresh ParseStatus is filled by reference from the same bytes and count; the
                // return code of this parse is stored in Result, but the boxes are filled from the
                // structure without checking it.
                StatusStructure = new ParseStatus();
                Result = paUtils.paParseStatus(Data, ActualLength, ref StatusStructure);

                txtVersion.Text = StatusStructure.ver; // Version
                txtCode.Text = StatusStructure.type; // code
                txtBits.Text = StatusStructure.chStatBits; // bits 
                txtTemp.Text = StatusStructure.chTemperature; // temperature
                txtCount.Text = StatusStructure.chDocCount; // doc count
                txtErrorCode.Text = StatusStructure.chError; // error code 
                txtLength.Text = StatusStructure.chFormLength; // document length 

                // Only a reply whose parsed type is "A" sets the ready box; for any other type it
                // stays empty after Clear_Fields.
                if (StatusStructure.type == "A")
                {
                    if ((StatusStructure.lStatBits & 0x8000L) != 0) // checks ready bit of status
                        txtReady.Text = "Printer Ready";
                    else
                        txtReady.Text = "Printer Not Ready";
                }
            }
            else
            {
                // Turns the library's nonzero return code into readable text through
                // VBMisc.GetReturnCodeString.
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(Result));
            }
        }

        /// <summary>
        /// Startup: sets the library's default pipe and status timeouts, finds the default printer
        /// and its port and driver, checks the default radio buttons and fills both registry-key
        /// lists. A failed timeout call only shows a message; loading goes on.
        /// </summary>
        private void CSGetStatusOnlyForm_Load(object sender, EventArgs e)
        {
            int ReturnValue = 0;
            bool Result;
            StringBuilder PrinterName;
            StringBuilder PortName;
            StringBuilder DriverName;
            int[] BufferCount;

            // Both timeouts come from VBMisc constants; the status timeout is also copied into
            // txtTimeOut for display.
            Result = paUtils.paLMSetPipeTimeOut(VBGetStatusOnlyLM.VBMisc.DEFAULT_PIPE_TIMEOUT);
            if (!Result)
                MessageBox.Show("Could not set default pipe timeout");
            Result = paUtils.paLMSetStatusTimeOut(VBGetStatusOnlyLM.VBMisc.DEFAULT_STATUS_TIMEOUT);
            if (!Result)
                MessageBox.Show("Could not set default status timeout");

            txtTimeOut.Text = System.Convert.ToString(VBGetStatusOnlyLM.VBMisc.DEFAULT_STATUS_TIMEOUT);

            // Each StringBuilder has a capacity of 1024 characters, and BufferCount[0] passes that
            // same capacity to the default-printer call.
            PrinterName = new StringBuilder(1024);
            PortName = new StringBuilder(1024);
            DriverName = new StringBuilder(1024);
            BufferCount = new int[1];
            BufferCount[0] = 1024;

            // Return code zero means a name was found; only then are SelectedPrinter, the port and
            // the driver filled in.
            ReturnValue = paUtils.paNewGetDefaultPrinter(PrinterName, BufferCount);
            if (ReturnValue == 0)
            {
                txtPrinterName.Text = PrinterName.ToString();
                SelectedPrinter = txtPrinterName.Text;

                // At startup the port name goes into txtRawStatus and the driver name into
                // txtAsciiStatus. Both are overwritten by the first request that calls
                // Clear_Fields.
                ReturnValue = paUtils.paNewGetPrinterPort(PrinterName.ToString(), PortName);
                if (ReturnValue == 0)
                {
                    txtRawStatus.Text = PortName.ToString();
                }
                ReturnValue = paUtils.paNewGetPrinterDriver(PrinterName.ToString(), DriverName);
                if (ReturnValue == 0)
                {
                    txtAsciiStatus.Text = DriverName.ToString();
                }
            }
            else
            {
                // Only the text box shows the failure; SelectedPrinter is left unset here.
                txtPrinterName.Text = "Default Printer not found";
            }

            // Sets the defaults the status, orientation and cut handlers read when they pick a
            // constant.
            bShort.Checked = true;
            bOrientPortrait.Checked = true;
            bCutAll.Checked = true;

            // Language-monitor key names offered to cmdSetRegistryKey_Click; the chosen text is
            // passed to paLMSetRegistryKey unchanged.
            cmbKeyList.Items.Add("DeleteAllJobsOnStart");
            cmbKeyList.Items.Add("DRWdebugMask");
            cmbKeyList.Items.Add("DRWenable");
            cmbKeyList.Items.Add("DRWMaxFileSize");
            cmbKeyList.Items.Add("DRWMinFileSize");
            cmbKeyList.Items.Add("DRWpollTime");
            cmbKeyList.Items.Add("ECPmode");
            cmbKeyList.Items.Add("EnableDiags");
            cmbKeyList.Items.Add("EnableHeartBeat");
            cmbKeyList.Items.Add("EOJEjectSendLastPage");
            cmbKeyList.Items.Add("EOJTimeout");
            cmbKeyList.Items.Add("HeartBeatRate");
            cmbKeyList.Items.Add("JAVAlowPaperDisable");
            cmbKeyList.Items.Add("JAVAticketNotTakenDisable");
            cmbKeyList.Items.Add("LPmode");
            cmbKeyList.Items.Add("ParallelPacketSize");
            cmbKeyList.Items.Add("SerialPacketSize");
            cmbKeyList.Items.Add("USBAbortOnWriteTimeout");
            cmbKeyList.Items.Add("USBPacketSize");
            cmbKeyList.Items.Add("USBprintingTimeout");
            cmbKeyList.Items.Add("USBReadIntervalTimeout");
            cmbKeyList.Items.Add("USBReadTotalTimeoutConstant");
            cmbKeyList.Items.Add("USBReadTotalTimeoutMultiplier");
            cmbKeyList.Items.Add("USBWDGlobalEnable");
            cmbKeyList.Items.Add("USBWDtimeout");
            cmbKeyList.Items.Add("USBWDResetPrinterOnCRCError");
            cmbKeyList.Items.Add("USBWriteTotalTimeoutConstant");
            cmbKeyList.Items.Add("USBWriteTotalTimeoutMultiplier");
            cmbKeyList.Items.Add("USBWriteTotalTimeoutMultiplierFlashUpdate");
            cmbKeyList.Items.Add("LPLatchEnable");
            cmbKeyList.Items.Add("LPLatched");
            cmbKeyList.Items.Add("LPLatchThreshold");
            cmbKeyList.Items.Add("LPLatchCount");
            cmbKeyList.Items.Add("BadValue");
            // The default value 1 is parsed with int.TryParse when the key is set.
            txtKeyValue.Text = "1";

            // Printer key names offered to cmdSetPrtRegistryKey_Click, which passes the chosen
            // text to paSetPrinterKeyByName.
            cmbPrinterKeyList.Items.Add("ROTATE_IMAGE_180");
            cmbPrinterKeyList.Items.Add("AUTOSIZE");
            cmbPrinterKeyList.Items.Add("BACKUP_CONTROL");
            cmbPrinterKeyList.Items.Add("BEEPER_CONTROL");
            cmbPrinterKeyList.Items.Add("DO_NOT_COMPRESS");
            cmbPrinterKeyList.Items.Add("ENERGY_LEVEL");
            cmbPrinterKeyList.Items.Add("ENERGY_TABLE");
            cmbPrinterKeyList.Items.Add("EOD_CONTROL");
            cmbPrinterKeyList.Items.Add("JAM_ERROR_CONTROL");
            cmbPrinterKeyList.Items.Add("LOCKED");
            cmbPrinterKeyList.Items.Add("LOW_PAPER_ACTIVE_DETECT");
            cmbPrinterKeyList.Items.Add("LOW_PAPER_ALGORITHMN");
            cmbPrinterKeyList.Items.Add("MIN_FORM_LENGTH");
            cmbPrinterKeyList.Items.Add("SJO_CONFIG");
            cmbPrinterKeyList.Items.Add("TNT_CONTROL");
            cmbPrinterKeyList.Items.Add("TNT_DISPOSE");
            cmbPrinterKeyList.Items.Add("TNT_EJECT_ALWAYS");
            cmbPrinterKeyList.Items.Add("USE_IPS_LIMIT");
            cmbPrinterKeyList.Items.Add("BadValue");
            txtPrinterKeyValue.Text = "1";
        }

        /// <summary>
        /// Pattern shared by each single-flag status button: a SimpleStatusBool is passed in, and
        /// on return code zero its MarshalledSimpleStatus field picks one of two messages. Any
        /// other code is shown in a message box.
        /// </summary>
        private void cmdGetHeadLeverStatus_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetHeadLeverOpenStatus(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Print head lever is up";
                else
                    txtAsciiStatus.Text = "Print head lever is down";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// Same pattern; true means out of paper.
        /// </summary>
        private void cmdGetOutOfPaperStatus_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetOutOfPaperStatus(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Printer is out of paper (tickets)";
                else
                    txtAsciiStatus.Text = "Print has paper (tickets)";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// Same pattern; true means the paper supply is low.
        /// </summary>
        private void cmdGetLowPaperStatus_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetLowPaperStatus(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Paper supply is low";
                else
                    txtAsciiStatus.Text = "Paper supply is not low";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// Same pattern; true means the printer is deselected.
        /// </summary>
        private void cmdGetManDeselectStatus_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetManDeselectStatus(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Printer is Deselected";
                else
                    txtAsciiStatus.Text = "Printer is Selected";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// Same pattern; true means the printer is jammed.
        /// </summary>
        private void cmdGetJamStatus_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetJamStatus(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Printer is Jammed";
                else
                    txtAsciiStatus.Text = "Printer is NOT jammed";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// Same pattern; true means a document is still in the transporter.
        /// </summary>
        private void cmdGetTNTStatus_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetTicketNotTakenStatus(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Document in transporter";
                else
                    txtAsciiStatus.Text = "No document in transporter";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// Same pattern; true means the printer is ready to print.
        /// </summary>
        private void cmdPrinterOK_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetPrinterOKStatus(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Printer is ready to print";
                else
                    txtAsciiStatus.Text = "Printer has problem, cannot print";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// Sends a fixed escape sequence through paLMGetAddStatus and shows the reply the same way
        /// GetStatusGeneral does: hex, characters, parsed fields and, for type "A", the ready bit.
        /// </summary>
        private void cmdGetAddressedStatus_Click(object sender, EventArgs e)
        {
            string PaArgs;
            int Result;
            int Count;
            int ActualLength;
            string Temp;
            string Temp2;
            byte[] Data = new byte[1024];
            int[] DataLength = new int[1];

            Clear_Fields();

            txtRawStatus.Text = "Getting addressed status Status request ................";

            Application.DoEvents();

            // The request is four characters: escape (0x1b), 'I', 'A', then the character with
            // code 0x05.
            PaArgs = "" + '\x1b'; // escape
            PaArgs = PaArgs + 'I'; // start Status Escape
            PaArgs = PaArgs + 'A'; // get addressed status Escape
            PaArgs = PaArgs + '\x5';

            // As in GetStatusGeneral, Data holds up to 1024 bytes and DataLength[0] receives the
            // count written.
            Result = paUtils.paLMGetAddStatus(PaArgs, Data, 1024, DataLength);

            ActualLength = DataLength[0];

            if (Result == 0)
            {
                Temp = "";
                Temp2 = "";

                for (Count = 0; Count <= ActualLength - 1; Count++)
                {
                    Temp += string.Format("{0:x2} ", Data[Count]);
                    if (Data[Count] > 0)
                        Temp2 = Temp2 + System.Convert.ToChar(Data[Count]);
                    else
                        Temp2 = Temp2 + '.';
                }
                txtRawStatus.Text = Temp;
                txtAsciiStatus.Text = Temp2;

                ParseStatus StatusStructure = new ParseStatus();
                Result = paUtils.paParseStatus(Data, ActualLength, ref StatusStructure);

                txtVersion.Text = StatusStructure.ver; // Version
                txtCode.Text = StatusStructure.type; // code
                txtBits.Text = StatusStructure.chStatBits; // bits 
                txtTemp.Text = StatusStructure.chTemperature; // temperature
                txtCount.Text = StatusStructure.chDocCount; // doc count
                txtErrorCode.Text = StatusStructure.chError; // error code 
                txtLength.Text = StatusStructure.chFormLength; // document length 

                if (StatusStructure.type == "A")
                {
                    if ((StatusStructure.lStatBits & 0x8000L) != 0) // checks ready bit of status
                        txtReady.Text = "Printer Ready";
                    else
                        txtReady.Text = "Printer Not Ready";
                }
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(Result));
            }
        }

        /// <summary>
        /// The return code is ignored; the box shows whatever the builder holds after the call,
        /// which is empty if nothing was written.
        /// </summary>
        private void cmdGetPrinterName_Click(object sender, EventArgs e)
        {
            StringBuilder PrinterName = new StringBuilder(1024);
            int[] BufferCount = new int[1];

            Clear_Fields();

            BufferCount[0] = 1024;
            paUtils.paNewGetDefaultPrinter(PrinterName, BufferCount);
            txtAsciiStatus.Text = PrinterName.ToString();
        }

        /// <summary>
        /// Requests progress data with the argument "O", decodes the byte buffer as ASCII and
        /// parses it into a flashProgress. The parsed state, max and current values are formatted
        /// with "x1" (hexadecimal) and shown with PassFail and note in a message box.
        /// </summary>
        private void cmdGetProgress_Click(object sender, EventArgs e)
        {
            byte[] ProgressString;
            int[] Count;
            flashProgress RetrievedProgressData;
            Encoding ASCII;
            string stringValue;
            ProgressString = new byte[1024];
            Count = new int[1];

            paUtils.paLMGetProgress("O", ProgressString, 1024, Count);

            ASCII = new ASCIIEncoding();
            // Decodes the whole 1024-byte buffer, not just Count[0] bytes, so any unused zero
            // bytes become NUL characters at the end of the string given to the parser.
            stringValue = ASCII.GetString(ProgressString);
            RetrievedProgressData = new flashProgress();
            paUtils.paLMParseFlashProgress(stringValue, ref RetrievedProgressData);
            MessageBox.Show(string.Format("{0:x1},{1:x1},{2:x1},{3},{4} ", RetrievedProgressData.state, RetrievedProgressData.max, RetrievedProgressData.current, RetrievedProgressData.PassFail, RetrievedProgressData.note));
        }

        /// <summary>
        /// Queries the printer held in SelectedPrinter, not the name in txtNewPrinter; the return
        /// code is ignored.
        /// </summary>
        private void cmdGetDriverVersion_Click(object sender, EventArgs e)
        {
            StringBuilder Version = new StringBuilder(1024);
            int[] BufferCount = new int[1];

            Clear_Fields();

            paUtils.paLMGetDriverVersion(SelectedPrinter, Version, 1024, BufferCount);
            txtAsciiStatus.Text = Version.ToString();
        }

        /// <summary>
        /// Also uses SelectedPrinter and ignores the return code, showing whatever the builder
        /// holds.
        /// </summary>
        private void cmdGetPortName_Click(object sender, EventArgs e)
        {
            StringBuilder PortName = new StringBuilder(1024);

            Clear_Fields();

            paUtils.paNewGetPrinterPort(SelectedPrinter, PortName);
            txtAsciiStatus.Text = PortName.ToString();
        }

        /// <summary>
        /// Same single-flag pattern as the Status tab buttons; true means printing is in progress.
        /// </summary>
        private void cmdGetPrintInPrc_Click(object sender, EventArgs e)
        {
            int FunctionResult = 0;
            SimpleStatusBool BooleanStatus = new SimpleStatusBool();

            Clear_Fields();

            FunctionResult = paUtils.paLMGetPrintInProgress(BooleanStatus);
            if (FunctionResult == 0)
            {
                if (BooleanStatus.MarshalledSimpleStatus)
                    txtAsciiStatus.Text = "Printing is in progress";
                else
                    txtAsciiStatus.Text = "Printing is not in progress";
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(FunctionResult));
            }
        }

        /// <summary>
        /// The library fills up to 1024 bytes and reports the count in Count[0]; only that many
        /// bytes are turned into characters.
        /// </summary>
        private void cmdGetDLLVersion_Click(object sender, EventArgs e)
        {
            byte[] DLLVersion = new byte[1024];
            int[] Count = new int[1];

            paUtils.paGetDLLVersion(DLLVersion, 1024, Count);
            int i;
            string rValue = "";

            // Each byte becomes one character by its code value, with no special case for zero
            // bytes, unlike the status dump.
            for (i = 0; i < Count[0]; i++)
            {
                rValue = rValue + System.Convert.ToChar(DLLVersion[i]);
            }
            txtAsciiStatus.Text = rValue;

        }

        /// <summary>
        /// Same byte-to-character conversion as the DLL version, for the version reported by
        /// paLMGetLMVersion.
        /// </summary>
        private void cmdGetLMVersion_Click(object sender, EventArgs e)
        {
            byte[] LMVersion = new byte[1024];
            int[] Count = new int[1];

            paUtils.paLMGetLMVersion(LMVersion, 1024, Count);
            int i;
            string rValue = "";

            for (i = 0; i < Count[0]; i++)
                rValue = rValue + System.Convert.ToChar(LMVersion[i]);
            txtAsciiStatus.Text = rValue;
        }

        /// <summary>
        /// Starts the timed test: the counter is set to 1 and one status request runs at once.
        /// After that a request runs on each timer tick, about once a second.
        /// </summary>
        private void cmdStartTimer_Click(object sender, EventArgs e)
        {
            // Setting Interval right after Enabled still takes effect for the first tick, because
            // the Interval setter restarts a running Windows Forms timer.
            timer1.Enabled = true;
            timer1.Interval = 1000;
            txtTimedCount.Text = "1";
            GetStatusGeneral();
        }

        /// <summary>
        /// Only disables the timer; the counter text keeps its last value.
        /// </summary>
        private void cmdStopTimer_Click(object sender, EventArgs e)
        {
            timer1.Enabled = false;
        }

        /// <summary>
        /// Runs on the UI thread, so each tick waits for the status call; the count is raised after
        /// the request, so after three ticks the box reads 4.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            GetStatusGeneral();
            // Reads back the number written to txtTimedCount, so the box must still hold an
            // integer when the tick fires.
            txtTimedCount.Text = (System.Convert.ToInt32(txtTimedCount.Text) + 1).ToString();
        }

        /// <summary>
        /// Passes the typed name to paSetNewPrinter; only on success do SelectedPrinter and the
        /// printer-name box change, so later driver, port and print requests go to that name.
        /// </summary>
        private void cmsSetNewPrinter_Click(object sender, EventArgs e)
        {
            bool Result;

            Clear_Fields();

            Result = paUtils.paSetNewPrinter(txtNewPrinter.Text);
            if (Result)
            {
                txtAsciiStatus.Text = "Set printer name passed";
                SelectedPrinter = txtNewPrinter.Text;
                txtPrinterName.Text = SelectedPrinter;
            }
            else
            {
                txtAsciiStatus.Text = "Set printer name FAILED";
            }
        }

        /// <summary>
        /// Sets one language-monitor registry value: the key name comes from the combo text and the
        /// value must parse as an int. The library's result message, at most 1024 characters, is
        /// shown as returned.
        /// </summary>
        private void cmdSetRegistryKey_Click(object sender, EventArgs e)
        {
            StringBuilder ResultMessage = new StringBuilder(1024);
            int[] BufferCount = new int[1];

            Clear_Fields();

            int KeyValue;
            // Stops before the library call when the value text is not an integer, for example
            // "abc" or an empty box.
            if (!int.TryParse(txtKeyValue.Text, out KeyValue))
            {
                txtAsciiStatus.Text = "Value to Set is not a number";
                return;
            }
            paUtils.paLMSetRegistryKey(cmbKeyList.Text, KeyValue, ResultMessage, 1024, BufferCount);
            txtAsciiStatus.Text = ResultMessage.ToString();
        }

        /// <summary>
        /// Sets a printer registry key by name; zero return shows success, and any other code goes
        /// through paFunctions.FormatReturnCode into the character box.
        /// </summary>
        private void cmdSetPrtRegistryKey_Click(object sender, EventArgs e)
        {
            int FunctionValue;

            Clear_Fields();

            int KeyValue;
            if (!int.TryParse(txtPrinterKeyValue.Text, out KeyValue))
            {
                txtAsciiStatus.Text = "Value to Set is not a number";
                return;
            }
            FunctionValue = paUtils.paSetPrinterKeyByName(cmbPrinterKeyList.Text, KeyValue);
            if (FunctionValue == 0)
                txtAsciiStatus.Text = "Set Printer registry key success"; else txtAsciiStatus.Text = paFunctions.FormatReturnCode(FunctionValue);
        }

        /// <summary>
        /// Prints one test page on SelectedPrinter so the form size set on this tab can be checked
        /// on paper.
        /// </summary>
        private void cmdSetFormSizePrint_Click(object sender, EventArgs e)
        {
            paPrinter PrintIt = new paPrinter();
            int Quantity = 1;

            PrintIt.print("Test Set Form Size", Quantity, SelectedPrinter);
        }

        /// <summary>
        /// Reads the desired width and length, sends them to paSetSheetSize in one-element arrays,
        /// shows the result code and then shows the array contents as the actual size.
        /// </summary>
        private void cmdSetFormSize_Click(object sender, EventArgs e)
        {
            float[] DesiredWidth = new float[1];
            float[] DesiredLength = new float[1];
            int FunctionValue;

            Clear_Fields();
            Application.DoEvents();
            // An empty box falls back to 8.0; any other text must convert with Convert.ToSingle
            // under the current culture.
            if (txtDesiredWidth.Text == "")
                DesiredWidth[0] = 8.0f;
            else
                DesiredWidth[0] = System.Convert.ToSingle(txtDesiredWidth.Text);
            if (txtDesiredLength.Text == "")
                DesiredLength[0] = 8.0f;
            else
                DesiredLength[0] = System.Convert.ToSingle(txtDesiredLength.Text);

            // The arrays are passed rather than plain floats, so the call can write values back
            // into element 0.
            FunctionValue = paUtils.paSetSheetSize(DesiredWidth, DesiredLength);

            if (FunctionValue == 0)
                txtAsciiStatus.Text = "Exact form size set"; else txtAsciiStatus.Text = paFunctions.FormatReturnCode(FunctionValue);

            // Shows what the arrays hold after the call, so any value written back appears here;
            // if nothing was written, the desired values are echoed unchanged.
            txtActualWidth.Text = System.Convert.ToString(DesiredWidth[0]);
            txtActualLength.Text = System.Convert.ToString(DesiredLength[0]);
        }

        /// <summary>
        /// Sends the portrait constant when bOrientPortrait is checked and the landscape constant
        /// in every other case, then shows the result code as text.
        /// </summary>
        private void cmdSetOrientMode_Click(object sender, EventArgs e)
        {
            int FunctionValue;

            Clear_Fields();

            if (bOrientPortrait.Checked)
                FunctionValue = paUtils.paSetOrientation(VBGetStatusOnlyLM.VBMisc.DMORIENT_PORTRAIT);
            else
                FunctionValue = paUtils.paSetOrientation(VBGetStatusOnlyLM.VBMisc.DMORIENT_LANDSCAPE);

            if (FunctionValue == 0)
                txtAsciiStatus.Text = "Set Orientation Passed"; else txtAsciiStatus.Text = paFunctions.FormatReturnCode(FunctionValue);
        }

        /// <summary>
        /// Prints one page whose text names the checked orientation, on SelectedPrinter.
        /// </summary>
        private void cmdOrientPrint_Click(object sender, EventArgs e)
        {
            paPrinter PrintIt = new paPrinter();
            int Quantity = 1;

            if (bOrientPortrait.Checked)
                PrintIt.print("Portrait mode", Quantity, SelectedPrinter);
            else
                PrintIt.print("Landscape Mode", Quantity, SelectedPrinter);
        }

        /// <summary>
        /// Maps the checked cut option to a bin-name string, sets it with paSetBinByBinName and,
        /// only if that returns zero, prints three test pages on SelectedPrinter.
        /// </summary>
        private void cmdCutPacketTest_Click(object sender, EventArgs e)
        {
            paPrinter PrintIt = new paPrinter();
            int Quantity, FunctionValue;
            // PA_CUT_ALL is the fallback when no cut option is checked; since the options share
            // groupBox2, at most one of the following tests is true.
            string CutString = VBGetStatusOnlyLM.VBMisc.PA_CUT_ALL;

            if (bCutAll.Checked)
                CutString = VBGetStatusOnlyLM.VBMisc.PA_CUT_ALL;
            if (bEvery2nd.Checked)
                CutString = VBGetStatusOnlyLM.VBMisc.PA_CUT_2ND;
            if (bEveryThird.Checked)
                CutString = VBGetStatusOnlyLM.VBMisc.PA_CUT_3RD;
            if (bEvery4th.Checked)
                CutString = VBGetStatusOnlyLM.VBMisc.PA_CUT_4TH;
            if (bEvery5th.Checked)
                CutString = VBGetStatusOnlyLM.VBMisc.PA_CUT_5TH;
            if (bCutLast.Checked)
                CutString = VBGetStatusOnlyLM.VBMisc.PA_CUT_LAST;
            if (bCutDisable.Checked)
                CutString = VBGetStatusOnlyLM.VBMisc.PA_NO_CUT;

            // The cut pattern is chosen through a bin name rather than a separate setting; a
            // nonzero result is formatted into the character box, and nothing is printed.
            FunctionValue = paUtils.paSetBinByBinName(CutString);
            if (FunctionValue == 0)
            {
                txtAsciiStatus.Text = "Set bin by name passed";
                // Three pages go through paPrinter: with MaxPageCount 3, pages one and two set
                // HasMorePages and the third ends the job.
                Quantity = 3;
                PrintIt.print("Cut Packeting Test", Quantity, SelectedPrinter);
            }
            else
            {
                txtAsciiStatus.Text = paFunctions.FormatReturnCode(FunctionValue);
            }
        }

        /// <summary>
        /// Decodes a stock-status reply into txtReady; txtReady is cleared first, so a reply that
        /// fails the checks leaves it empty. For example, a nine-character reply with 's' at index
        /// 3, "001" at 4 to 6, ',' at 7 and '5' at 8 shows RFID STOCK LOADED.
        /// </summary>
        private void DisplayRFIDStockStatus(byte[] DisplayData, int DataLength)
        {
            string TempData = System.Text.Encoding.ASCII.GetString(DisplayData, 0, DataLength);
            int ResponseLength = 0;
            txtReady.Text = "";
            // The reply is read as ASCII: characters 4 to 6 are a three-digit response length and
            // character 7 must be a comma. A reply shorter than 8 characters is left undecoded.
            if (DataLength >= 8 && int.TryParse(TempData.Substring(4, 3), out ResponseLength) && TempData.Substring(7, 1) == ",")
            {
                // Only a one-character payload is decoded; the digit at index 8 picks the message,
                // and any other byte shows the unknown text.
                if (ResponseLength == 1)
                {
                    switch (DisplayData[8])
                    {
                        case (byte)'0':
                            txtReady.Text = "RFID READER NOT DETERMINED";
                            break;
                        case (byte)'1':
                            txtReady.Text = "RFID NO READER";
                            break;
                        case (byte)'2':
                            txtReady.Text = "RFID READER NON FUNCTIONAL";
                            break;
                        case (byte)'3':
                            txtReady.Text = "RFID NO STOCK";
                            break;
                        case (byte)'4':
                            txtReady.Text = "RFID TAGLESS STOCK";
                            break;
                        case (byte)'5':
                            txtReady.Text = "RFID STOCK LOADED";
                            break;
                        case (byte)'6':
                            txtReady.Text = "RFID TAG READY";
                            break;
                        case (byte)'7':
                            txtReady.Text = "RFID TAG FAULTY";
                            break;
                        default:
                            txtReady.Text = "RFID TAG STATUS UNKNOWN";
                            break;
                    }
                }
            }

        }
        /// <summary>
        /// Shows the result code of an RFID reply in txtReady. A reply with 's' at index 3 is
        /// handed to DisplayRFIDStockStatus instead, and this method returns without decoding it
        /// further.
        /// </summary>
        private void DisplayRFIDStatus(byte[] DisplayData, int DataLength)
        {
            if (DisplayData[3] == 's')
            {
                DisplayRFIDStockStatus(DisplayData, DataLength);
                return;
            }

            string TempData = System.Text.Encoding.ASCII.GetString(DisplayData, 0, DataLength);
            int ResponseLength = 0;
            txtReady.Text = "";
            // Same layout check as the stock reply: characters 4 to 6 must read as a number,
            // character 7 must be a comma, and the reply must be at least 8 characters long.
            if (DataLength >= 8 && int.TryParse(TempData.Substring(4, 3), out ResponseLength) && TempData.Substring(7, 1) == ",")
            {
                // A one-character payload at index 8 is mapped to an RFID result name; for example
                // '2' shows RFID FAILURE and '6' shows RFID INVALID COMMAND.
                if (ResponseLength == 1)
                {
                    switch (DisplayData[8])
                    {
                        case (byte)'0':
                            txtReady.Text = "RFID SUCCESS";
                            break;
                        case (byte)'1':
                            txtReady.Text = "RFID BUSY";
                            break;
                        case (byte)'2':
                            txtReady.Text = "RFID FAILURE";
                            break;
                        case (byte)'3':
                            txtReady.Text = "RFID CANCELLING";
                            break;
                        case (byte)'4':
                            txtReady.Text = "RFID CANCELLED";
                            break;
                        case (byte)'5':
                            txtReady.Text = "RFID NO STATUS";
                            break;
                        case (byte)'6':
                            txtReady.Text = "RFID INVALID COMMAND";
                            break;
                        default:
                            txtReady.Text = "UNKNOWN";
                            break;
                    }
                }
            }
        }

        /// <summary>
        /// Shows the first DataLength bytes twice: as space-separated two-digit hex in txtRawStatus
        /// and as characters in txtAsciiStatus, with zero bytes shown as '.'. For example, bytes 1b
        /// 52 00 give "1b 52 00 " and an escape character, "R", ".".
        /// </summary>
        private void DisplayRawAsciiText(byte[] DisplayData, int DataLength)
        {
            string Data = "";
            string DataString = "";
            int DataCount = 0;

            while (DataCount < DataLength)
            {
                Data += string.Format("{0:x2} ", DisplayData[DataCount]);
                if (DisplayData[DataCount] > 0)
                    DataString = DataString + System.Convert.ToChar(DisplayData[DataCount]);
                else
                    DataString = DataString + '.';
                DataCount = DataCount + 1;
            }
            txtRawStatus.Text = Data;
            txtAsciiStatus.Text = DataString;
        }
        /// <summary>
        /// Empties the ten result boxes, but not the printer name, and is called at the start of
        /// most handlers so results from different requests never mix.
        /// </summary>
        public void Clear_Fields()
        {
            txtVersion.Text = "";
            txtCode.Text = "";
            txtBits.Text = "";
            txtTemp.Text = "";
            txtCount.Text = "";
            txtErrorCode.Text = "";
            txtLength.Text = "";
            txtReady.Text = "";
            txtAsciiStatus.Text = "";
            txtRawStatus.Text = "";
        }
        /// <summary>
        /// Sends the fixed stock-status command, escape followed by "RFS000", and shows the reply's
        /// bytes and decoded status. Because the reply carries 's' at index 3, DisplayRFIDStatus is
        /// expected to route it to the stock decoder.
        /// </summary>
        private void cmdReadRFIDStock_Click(object sender, EventArgs e)
        {
            int ReturnValue = 0;
            int ActualCount = 0;
            byte[] PrinterBuffer = new byte[1024];
            byte[] RFIDCommand = null;
            int[] TmpCount = new int[1];

            Clear_Fields();
            txtRawStatus.Text = "RFID Command Pending ................";

            Application.DoEvents();
            RFIDCommand = System.Text.Encoding.ASCII.GetBytes("\x1b" + "RFS000");
            // The command bytes and their length go in; up to 1024 reply bytes come back in
            // PrinterBuffer, and the count comes back in TmpCount[0].
            ReturnValue = paUtils.paLMRFIDPrinter(RFIDCommand, RFIDCommand.Length, PrinterBuffer, 1024, TmpCount, 500);
            ActualCount = TmpCount[0];
            if (ReturnValue == 0)
            {
                // Order matters: the raw dump fills the raw and character boxes first, then the
                // status decoder writes only txtReady.
                DisplayRawAsciiText(PrinterBuffer, ActualCount);
                DisplayRFIDStatus(PrinterBuffer, ActualCount);
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(ReturnValue));
            }

        }

        /// <summary>
        /// Sends whatever follows the escape character in txtRFIDCustomRequest, unchanged; the box
        /// starts with the same "RFS000" request as the stock button.
        /// </summary>
        private void cmdRFIDCustomRequest_Click(object sender, EventArgs e)
        {
            string TempCommand = "";

            int ReturnValue = 0;
            int ActualCount = 0;
            byte[] PrinterBuffer = new byte[1024];
            byte[] RFIDCommand = null;
            int[] TmpCount = new int[1];

            Clear_Fields();
            txtRawStatus.Text = "RFID Command Pending ................";

            Application.DoEvents();
            // An empty box is rejected before any bytes are built, leaving only a message in
            // txtRawStatus.
            if (txtRFIDCustomRequest.Text.Length == 0)
            {
                txtRawStatus.Text = "No command to send";
                return;
            }
            // The escape is added here, so the box holds only the command text; Encoding.ASCII
            // turns any non-ASCII character into '?'.
            TempCommand = "\x1b" + txtRFIDCustomRequest.Text;
            RFIDCommand = System.Text.Encoding.ASCII.GetBytes(TempCommand);
            ReturnValue = paUtils.paLMRFIDPrinter(RFIDCommand, RFIDCommand.Length, PrinterBuffer, 1024, TmpCount, 500);
            ActualCount = TmpCount[0];
            if (ReturnValue == 0)
            {
                DisplayRawAsciiText(PrinterBuffer, ActualCount);
                DisplayRFIDStatus(PrinterBuffer, ActualCount);
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(ReturnValue));
            }
        }

        /// <summary>
        /// Builds a read request from the parameters in txtRFIDReadTag, prefixed by their length as
        /// three digits, sends it and shows the reply.
        /// </summary>
        private void cmdRFIDReadTag_Click(object sender, EventArgs e)
        {
            string TempCommand = "";
            int ReturnValue = 0;
            int ActualCount = 0;
            byte[] PrinterBuffer = new byte[1024];
            byte[] RFIDCommand = null;
            int[] TmpCount = new int[1];

            Clear_Fields();
            txtRawStatus.Text = "RFID Command Pending ................";
            Application.DoEvents();
            if (txtRFIDReadTag.Text.Length == 0)
            {
                txtRawStatus.Text = "No read command to send";
                return;
            }

            // The length counts characters of the parameter text only. The default "E,0,128" has 7
            // characters, so the command is escape, "RFR007,E,0,128"; text longer than 999
            // characters would give a wider length field.
            TempCommand = "\x1bRFR" + string.Format("{0:000}",txtRFIDReadTag.Text.Length) + "," + txtRFIDReadTag.Text;
            RFIDCommand = System.Text.Encoding.ASCII.GetBytes(TempCommand);
            ReturnValue = paUtils.paLMRFIDPrinter(RFIDCommand, RFIDCommand.Length, PrinterBuffer, 1024, TmpCount, 500);
            ActualCount = TmpCount[0];
            if (ReturnValue == 0)
            {
                DisplayRawAsciiText(PrinterBuffer, ActualCount);
                DisplayRFIDStatus(PrinterBuffer, ActualCount);
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(ReturnValue));
            }
        }

        /// <summary>
        /// Builds a write request the same way as the read request, with "RFW" in place of "RFR",
        /// sends it and shows the reply.
        /// </summary>
        private void cmdRFIDWriteTag_Click(object sender, EventArgs e)
        {
            string TempCommand = "";

            int ReturnValue = 0;
            int ActualCount = 0;
            byte[] PrinterBuffer = new byte[1024];
            byte[] RFIDCommand = null;
            int[] TmpCount = new int[1];

            Clear_Fields();
            txtRawStatus.Text = "RFID Command Pending ................";

            Application.DoEvents();

            if (txtRFIDWriteTag.Text.Length == 0)
            {
                txtRawStatus.Text = "No write data to send";
                return;
            }

            // The default "E,0,10,0123456789" has 17 characters, so the command sent is escape
            // followed by "RFW017,E,0,10,0123456789".
            TempCommand = "\x1bRFW" + string.Format("{0:000}",txtRFIDWriteTag.Text.Length) + "," + txtRFIDWriteTag.Text;
            RFIDCommand = System.Text.Encoding.ASCII.GetBytes(TempCommand);
            ReturnValue = paUtils.paLMRFIDPrinter(RFIDCommand, RFIDCommand.Length, PrinterBuffer, 1024, TmpCount, 500);
            ActualCount = TmpCount[0];
            if (ReturnValue == 0)
            {
                DisplayRawAsciiText(PrinterBuffer, ActualCount);
                DisplayRFIDStatus(PrinterBuffer, ActualCount);
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(ReturnValue));
            }
        }



        /// <summary>
        /// Checks the name typed in txtNewPrinter, not SelectedPrinter, so a printer can be checked
        /// before it is made the selected one.
        /// </summary>
        private void btnIsPtrPipe_Click(object sender, EventArgs e)
        {
            Clear_Fields();

            if (paUtils.paLMPtrIsPipe(txtNewPrinter.Text))
            {
                txtAsciiStatus.Text = "Printer has a valid pipe";
            }
            else
            {
                txtAsciiStatus.Text = "Printer does NOT have a valid pipe";
            }
        }

        /// <summary>
        /// Requests the complete status from the printer named in txtNewPrinter rather than the
        /// selected one, then shows and parses the reply exactly as GetStatusGeneral does.
        /// </summary>
        private void btnGetPrinterCompleteStatus_Click(object sender, EventArgs e)
        {
            int Result =0;
            int Count;
            string Temp;
            string Temp2;
            byte[] Data = new byte[1024];
            int[] DataLength = new int[1];
            int ActualLength = 0;

            Clear_Fields();

            txtRawStatus.Text = "Complete Pending ................";

            Application.DoEvents();

            // PA_STAT_COMPLETE is the Complete status, the same as the Complete radio button uses in
            // GetStatusGeneral.
            Result = paUtils.paLMPtrGetStatus(txtNewPrinter.Text,VBGetStatusOnlyLM.VBMisc.PA_STAT_COMPLETE, Data, 1024, DataLength);

            // From here on the handling matches GetStatusGeneral: the count limits the hex and
            // character loop, and the parsed fields fill the boxes.
            ActualLength = DataLength[0];
            if (Result == 0)
            {
                Temp = "";
                Temp2 = "";

                for (Count = 0; Count <= ActualLength - 1; Count++)
                {
                    Temp += string.Format("{0:x2} ", Data[Count]);
                    if (Data[Count] > 0)
                        Temp2 = Temp2 + System.Convert.ToChar(Data[Count]);
                    else
                        Temp2 = Temp2 + '.';
                }
                txtRawStatus.Text = Temp;
                txtAsciiStatus.Text = Temp2;

                ParseStatus StatusStructure;
                StatusStructure = new ParseStatus();
                Result = paUtils.paParseStatus(Data, ActualLength, ref StatusStructure);

                txtVersion.Text = StatusStructure.ver; // Version
                txtCode.Text = StatusStructure.type; // code
                txtBits.Text = StatusStructure.chStatBits; // bits 
                txtTemp.Text = StatusStructure.chTemperature; // temperature
                txtCount.Text = StatusStructure.chDocCount; // doc count
                txtErrorCode.Text = StatusStructure.chError; // error code 
                txtLength.Text = StatusStructure.chFormLength; // document length 

                if (StatusStructure.type == "A")
                {
                    if ((StatusStructure.lStatBits & 0x8000L) != 0) // checks ready bit of status
                        txtReady.Text = "Printer Ready";
                    else
                        txtReady.Text = "Printer Not Ready";
                }
            }
            else
            {
                MessageBox.Show(VBGetStatusOnlyLM.VBMisc.GetReturnCodeString(Result));
            }
        }



        /// <summary>
        /// Prints the same line of text on a chosen number of pages through a PrintDocument. State
        /// set by print is read back by the page handler, so one instance should run one job at a
        /// time.
        /// </summary>
        public class paPrinter
        {
            internal string TextToBePrinted;
            internal int PageCount;
            internal int MaxPageCount;
            /// <summary>
            /// Stores the text and page limit, then prints synchronously on the named printer;
            /// Print returns after every page has been raised.
            /// </summary>
            public void print(string text, int MaxCount, string CurrentlySelectedPrinter)
            {
                TextToBePrinted = text;
                MaxPageCount = MaxCount;
                PrintDocument InformationToPrint = new PrintDocument();
                // The using block disposes the PrintDocument once printing ends, including when
                // Print throws.
                using (InformationToPrint)
                {
                    InformationToPrint.PrinterSettings.PrinterName = CurrentlySelectedPrinter;
                    InformationToPrint.PrintPage += new PrintPageEventHandler(this.PrintPageHandler);

                    // Reset before each job, so reusing an instance restarts the page count.
                    PageCount = 0;
                    InformationToPrint.Print();
                    // Detaches the handler after the job, so a later call on the same instance
                    // does not add a second handler.
                    InformationToPrint.PrintPage -= new PrintPageEventHandler(this.PrintPageHandler);
                }
            }


            /// <summary>
            /// Draws the stored text in a 20-point font at (50, 50) on each page, then decides
            /// whether another page follows. Both fonts are disposed after drawing.
            /// </summary>
            private void PrintPageHandler(object sender, PrintPageEventArgs args)
            {
                using (Font TextFont = new Font("Microsoft Sans Serif", 20))
                using (Font RegularFont = new Font(TextFont, FontStyle.Regular))
                    args.Graphics.DrawString(TextToBePrinted, RegularFont, Brushes.Black, 50, 50);

                // Counts the page just drawn; pages continue while the count is below
                // MaxPageCount. With MaxPageCount 1 or less, one page is still printed, because
                // PrintPage is raised at least once per job.
                PageCount++;
                if (PageCount < MaxPageCount)
                {
                    args.HasMorePages = true;
                }
                else
                {
                    args.HasMorePages = false;
                }
            }
        }
    }
}
