<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VBGetStatusOnlyForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPrinterName = New System.Windows.Forms.TextBox()
        Me.txtRawStatus = New System.Windows.Forms.TextBox()
        Me.txtAsciiStatus = New System.Windows.Forms.TextBox()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtBits = New System.Windows.Forms.TextBox()
        Me.txtLength = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTemp = New System.Windows.Forms.TextBox()
        Me.txtCount = New System.Windows.Forms.TextBox()
        Me.txtErrorCode = New System.Windows.Forms.TextBox()
        Me.txtReady = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.cmdSetPrtRegistryKey = New System.Windows.Forms.Button()
        Me.cmdSetRegistryKey = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPrinterKeyValue = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtKeyValue = New System.Windows.Forms.TextBox()
        Me.cmbPrinterKeyList = New System.Windows.Forms.ComboBox()
        Me.cmbKeyList = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.cmdSetNewPrinter = New System.Windows.Forms.Button()
        Me.txtNewPrinter = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdStopTimer = New System.Windows.Forms.Button()
        Me.cmdStartTimer = New System.Windows.Forms.Button()
        Me.txtTimedCount = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdGetDLLVersion = New System.Windows.Forms.Button()
        Me.cmdGetDriverVersion = New System.Windows.Forms.Button()
        Me.cmdGetProgress = New System.Windows.Forms.Button()
        Me.cmdGetLMVersion = New System.Windows.Forms.Button()
        Me.cmdGetPortName = New System.Windows.Forms.Button()
        Me.cmdGetPrinterName = New System.Windows.Forms.Button()
        Me.cmdGetPrintInPrc = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdGetAddStatus = New System.Windows.Forms.Button()
        Me.cmdGetStatus = New System.Windows.Forms.Button()
        Me.txtTimeOut = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdPrinterOK = New System.Windows.Forms.Button()
        Me.cmdGetTNTStatus = New System.Windows.Forms.Button()
        Me.cmdGetJamStatus = New System.Windows.Forms.Button()
        Me.cmdGetManDeselectStatus = New System.Windows.Forms.Button()
        Me.cmdGetLowPaperStatus = New System.Windows.Forms.Button()
        Me.cmdGetOutOfPaperStatus = New System.Windows.Forms.Button()
        Me.cmsGetheadLeverStatus = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bShort = New System.Windows.Forms.RadioButton()
        Me.bComplete = New System.Windows.Forms.RadioButton()
        Me.bPHTemp = New System.Windows.Forms.RadioButton()
        Me.bTicketCount = New System.Windows.Forms.RadioButton()
        Me.bExtended = New System.Windows.Forms.RadioButton()
        Me.bNormal = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.cmdSetFormSizePrint = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtActualLength = New System.Windows.Forms.TextBox()
        Me.txtActualWidth = New System.Windows.Forms.TextBox()
        Me.cmdSetSheetSize = New System.Windows.Forms.Button()
        Me.txtDesiredLength = New System.Windows.Forms.TextBox()
        Me.txtDesiredWidth = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.cmdSetOrientMode = New System.Windows.Forms.Button()
        Me.cmdOrientPrint = New System.Windows.Forms.Button()
        Me.bOrientLandscape = New System.Windows.Forms.RadioButton()
        Me.bOrientPortrait = New System.Windows.Forms.RadioButton()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bCutDisable = New System.Windows.Forms.RadioButton()
        Me.bCutLast = New System.Windows.Forms.RadioButton()
        Me.bEvery5th = New System.Windows.Forms.RadioButton()
        Me.bEvery4th = New System.Windows.Forms.RadioButton()
        Me.bEveryThird = New System.Windows.Forms.RadioButton()
        Me.bEvery2nd = New System.Windows.Forms.RadioButton()
        Me.bCutAll = New System.Windows.Forms.RadioButton()
        Me.cmdCutPacketTest = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cmdRFIDWriteTagStatus = New System.Windows.Forms.Button()
        Me.cmdRFIDReadTagStatus = New System.Windows.Forms.Button()
        Me.txtRFIDWriteTag = New System.Windows.Forms.TextBox()
        Me.txtRFIDReadTag = New System.Windows.Forms.TextBox()
        Me.grpRFIDCustomCommand = New System.Windows.Forms.GroupBox()
        Me.lblRFIDCustomRequest = New System.Windows.Forms.Label()
        Me.txtRFIDCustomRequest = New System.Windows.Forms.TextBox()
        Me.cmdRFIDCustomRequest = New System.Windows.Forms.Button()
        Me.cmdRFIDWriteTag = New System.Windows.Forms.Button()
        Me.cmdRFIDReadTag = New System.Windows.Forms.Button()
        Me.cmdReadRFIDStock = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnPtrIsPipe = New System.Windows.Forms.Button()
        Me.btnPtrGetCompleteStatus = New System.Windows.Forms.Button()
        Me.TabPage7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.grpRFIDCustomCommand.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Printer Name"
        '
        'txtPrinterName
        '
        Me.txtPrinterName.Location = New System.Drawing.Point(29, 328)
        Me.txtPrinterName.Name = "txtPrinterName"
        Me.txtPrinterName.Size = New System.Drawing.Size(189, 20)
        Me.txtPrinterName.TabIndex = 2
        '
        'txtRawStatus
        '
        Me.txtRawStatus.Location = New System.Drawing.Point(29, 365)
        Me.txtRawStatus.Multiline = True
        Me.txtRawStatus.Name = "txtRawStatus"
        Me.txtRawStatus.Size = New System.Drawing.Size(549, 42)
        Me.txtRawStatus.TabIndex = 3
        '
        'txtAsciiStatus
        '
        Me.txtAsciiStatus.Location = New System.Drawing.Point(29, 423)
        Me.txtAsciiStatus.Name = "txtAsciiStatus"
        Me.txtAsciiStatus.Size = New System.Drawing.Size(548, 20)
        Me.txtAsciiStatus.TabIndex = 4
        '
        'txtVersion
        '
        Me.txtVersion.Location = New System.Drawing.Point(124, 463)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(135, 20)
        Me.txtVersion.TabIndex = 5
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(124, 501)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(135, 20)
        Me.txtCode.TabIndex = 6
        '
        'txtBits
        '
        Me.txtBits.Location = New System.Drawing.Point(124, 537)
        Me.txtBits.Name = "txtBits"
        Me.txtBits.Size = New System.Drawing.Size(133, 20)
        Me.txtBits.TabIndex = 7
        '
        'txtLength
        '
        Me.txtLength.Location = New System.Drawing.Point(124, 573)
        Me.txtLength.Name = "txtLength"
        Me.txtLength.Size = New System.Drawing.Size(135, 20)
        Me.txtLength.TabIndex = 8
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(64, 463)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(42, 13)
        Me.label2.TabIndex = 9
        Me.label2.Text = "Version"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 501)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Type of Status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(49, 537)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Status Bits" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(49, 576)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Form Type" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtTemp
        '
        Me.txtTemp.Location = New System.Drawing.Point(442, 460)
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.Size = New System.Drawing.Size(135, 20)
        Me.txtTemp.TabIndex = 13
        '
        'txtCount
        '
        Me.txtCount.Location = New System.Drawing.Point(442, 498)
        Me.txtCount.Name = "txtCount"
        Me.txtCount.Size = New System.Drawing.Size(136, 20)
        Me.txtCount.TabIndex = 14
        '
        'txtErrorCode
        '
        Me.txtErrorCode.Location = New System.Drawing.Point(442, 534)
        Me.txtErrorCode.Name = "txtErrorCode"
        Me.txtErrorCode.Size = New System.Drawing.Size(135, 20)
        Me.txtErrorCode.TabIndex = 15
        '
        'txtReady
        '
        Me.txtReady.Location = New System.Drawing.Point(400, 573)
        Me.txtReady.Name = "txtReady"
        Me.txtReady.Size = New System.Drawing.Size(177, 20)
        Me.txtReady.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(330, 460)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Head Temperature" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(368, 501)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 26)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Doc Count" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(397, 537)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Error" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.cmdSetPrtRegistryKey)
        Me.TabPage7.Controls.Add(Me.cmdSetRegistryKey)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.txtPrinterKeyValue)
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.txtKeyValue)
        Me.TabPage7.Controls.Add(Me.cmbPrinterKeyList)
        Me.TabPage7.Controls.Add(Me.cmbKeyList)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(544, 261)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Set Registry"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'cmdSetPrtRegistryKey
        '
        Me.cmdSetPrtRegistryKey.Location = New System.Drawing.Point(338, 156)
        Me.cmdSetPrtRegistryKey.Name = "cmdSetPrtRegistryKey"
        Me.cmdSetPrtRegistryKey.Size = New System.Drawing.Size(136, 26)
        Me.cmdSetPrtRegistryKey.TabIndex = 9
        Me.cmdSetPrtRegistryKey.Text = "Set Prt Registry Key" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdSetPrtRegistryKey.UseVisualStyleBackColor = True
        '
        'cmdSetRegistryKey
        '
        Me.cmdSetRegistryKey.Location = New System.Drawing.Point(75, 156)
        Me.cmdSetRegistryKey.Name = "cmdSetRegistryKey"
        Me.cmdSetRegistryKey.Size = New System.Drawing.Size(137, 26)
        Me.cmdSetRegistryKey.TabIndex = 8
        Me.cmdSetRegistryKey.Text = "Set LM Registry Key" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdSetRegistryKey.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(307, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Value to Set"
        '
        'txtPrinterKeyValue
        '
        Me.txtPrinterKeyValue.Location = New System.Drawing.Point(378, 102)
        Me.txtPrinterKeyValue.Name = "txtPrinterKeyValue"
        Me.txtPrinterKeyValue.Size = New System.Drawing.Size(48, 20)
        Me.txtPrinterKeyValue.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(291, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(118, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Printer Registry Key Set" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(133, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Language Monitor Key Set"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(48, 105)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Value to Set"
        '
        'txtKeyValue
        '
        Me.txtKeyValue.Location = New System.Drawing.Point(119, 102)
        Me.txtKeyValue.Name = "txtKeyValue"
        Me.txtKeyValue.Size = New System.Drawing.Size(49, 20)
        Me.txtKeyValue.TabIndex = 2
        '
        'cmbPrinterKeyList
        '
        Me.cmbPrinterKeyList.FormattingEnabled = True
        Me.cmbPrinterKeyList.Location = New System.Drawing.Point(290, 37)
        Me.cmbPrinterKeyList.Name = "cmbPrinterKeyList"
        Me.cmbPrinterKeyList.Size = New System.Drawing.Size(226, 21)
        Me.cmbPrinterKeyList.TabIndex = 1
        Me.cmbPrinterKeyList.Text = "None Selected"
        '
        'cmbKeyList
        '
        Me.cmbKeyList.FormattingEnabled = True
        Me.cmbKeyList.Location = New System.Drawing.Point(19, 37)
        Me.cmbKeyList.Name = "cmbKeyList"
        Me.cmbKeyList.Size = New System.Drawing.Size(245, 21)
        Me.cmbKeyList.TabIndex = 0
        Me.cmbKeyList.Text = "None Selected"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnPtrGetCompleteStatus)
        Me.TabPage5.Controls.Add(Me.btnPtrIsPipe)
        Me.TabPage5.Controls.Add(Me.cmdSetNewPrinter)
        Me.TabPage5.Controls.Add(Me.txtNewPrinter)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(544, 261)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Set New Printer"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cmdSetNewPrinter
        '
        Me.cmdSetNewPrinter.Location = New System.Drawing.Point(182, 74)
        Me.cmdSetNewPrinter.Name = "cmdSetNewPrinter"
        Me.cmdSetNewPrinter.Size = New System.Drawing.Size(144, 30)
        Me.cmdSetNewPrinter.TabIndex = 1
        Me.cmdSetNewPrinter.Text = "Set New Printer"
        Me.cmdSetNewPrinter.UseVisualStyleBackColor = True
        '
        'txtNewPrinter
        '
        Me.txtNewPrinter.Location = New System.Drawing.Point(167, 34)
        Me.txtNewPrinter.Name = "txtNewPrinter"
        Me.txtNewPrinter.Size = New System.Drawing.Size(175, 20)
        Me.txtNewPrinter.TabIndex = 0
        Me.txtNewPrinter.Text = "New Printer Name"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdStopTimer)
        Me.TabPage3.Controls.Add(Me.cmdStartTimer)
        Me.TabPage3.Controls.Add(Me.txtTimedCount)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(544, 261)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Test"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdStopTimer
        '
        Me.cmdStopTimer.Location = New System.Drawing.Point(183, 145)
        Me.cmdStopTimer.Name = "cmdStopTimer"
        Me.cmdStopTimer.Size = New System.Drawing.Size(120, 23)
        Me.cmdStopTimer.TabIndex = 2
        Me.cmdStopTimer.Text = "Stop Timed Test"
        Me.cmdStopTimer.UseVisualStyleBackColor = True
        '
        'cmdStartTimer
        '
        Me.cmdStartTimer.Location = New System.Drawing.Point(183, 94)
        Me.cmdStartTimer.Name = "cmdStartTimer"
        Me.cmdStartTimer.Size = New System.Drawing.Size(120, 22)
        Me.cmdStartTimer.TabIndex = 1
        Me.cmdStartTimer.Text = "Start Timed Test"
        Me.cmdStartTimer.UseVisualStyleBackColor = True
        '
        'txtTimedCount
        '
        Me.txtTimedCount.Location = New System.Drawing.Point(184, 42)
        Me.txtTimedCount.Name = "txtTimedCount"
        Me.txtTimedCount.Size = New System.Drawing.Size(120, 20)
        Me.txtTimedCount.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.cmdGetDLLVersion)
        Me.TabPage2.Controls.Add(Me.cmdGetDriverVersion)
        Me.TabPage2.Controls.Add(Me.cmdGetProgress)
        Me.TabPage2.Controls.Add(Me.cmdGetLMVersion)
        Me.TabPage2.Controls.Add(Me.cmdGetPortName)
        Me.TabPage2.Controls.Add(Me.cmdGetPrinterName)
        Me.TabPage2.Controls.Add(Me.cmdGetPrintInPrc)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(544, 261)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Misc"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cmdGetDLLVersion
        '
        Me.cmdGetDLLVersion.Location = New System.Drawing.Point(311, 166)
        Me.cmdGetDLLVersion.Name = "cmdGetDLLVersion"
        Me.cmdGetDLLVersion.Size = New System.Drawing.Size(118, 26)
        Me.cmdGetDLLVersion.TabIndex = 6
        Me.cmdGetDLLVersion.Text = "Get DLL Version" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdGetDLLVersion.UseVisualStyleBackColor = True
        '
        'cmdGetDriverVersion
        '
        Me.cmdGetDriverVersion.Location = New System.Drawing.Point(311, 125)
        Me.cmdGetDriverVersion.Name = "cmdGetDriverVersion"
        Me.cmdGetDriverVersion.Size = New System.Drawing.Size(117, 25)
        Me.cmdGetDriverVersion.TabIndex = 5
        Me.cmdGetDriverVersion.Text = "Get Driver Version"
        Me.cmdGetDriverVersion.UseVisualStyleBackColor = True
        '
        'cmdGetProgress
        '
        Me.cmdGetProgress.Location = New System.Drawing.Point(311, 37)
        Me.cmdGetProgress.Name = "cmdGetProgress"
        Me.cmdGetProgress.Size = New System.Drawing.Size(118, 26)
        Me.cmdGetProgress.TabIndex = 4
        Me.cmdGetProgress.Text = "Get Progress"
        Me.cmdGetProgress.UseVisualStyleBackColor = True
        '
        'cmdGetLMVersion
        '
        Me.cmdGetLMVersion.Location = New System.Drawing.Point(311, 81)
        Me.cmdGetLMVersion.Name = "cmdGetLMVersion"
        Me.cmdGetLMVersion.Size = New System.Drawing.Size(118, 26)
        Me.cmdGetLMVersion.TabIndex = 3
        Me.cmdGetLMVersion.Text = "Get LM Version" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdGetLMVersion.UseVisualStyleBackColor = True
        '
        'cmdGetPortName
        '
        Me.cmdGetPortName.Location = New System.Drawing.Point(85, 124)
        Me.cmdGetPortName.Name = "cmdGetPortName"
        Me.cmdGetPortName.Size = New System.Drawing.Size(118, 27)
        Me.cmdGetPortName.TabIndex = 2
        Me.cmdGetPortName.Text = "GetPort Name" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdGetPortName.UseVisualStyleBackColor = True
        '
        'cmdGetPrinterName
        '
        Me.cmdGetPrinterName.Location = New System.Drawing.Point(85, 80)
        Me.cmdGetPrinterName.Name = "cmdGetPrinterName"
        Me.cmdGetPrinterName.Size = New System.Drawing.Size(118, 27)
        Me.cmdGetPrinterName.TabIndex = 1
        Me.cmdGetPrinterName.Text = "Get Printer Name"
        Me.cmdGetPrinterName.UseVisualStyleBackColor = True
        '
        'cmdGetPrintInPrc
        '
        Me.cmdGetPrintInPrc.Location = New System.Drawing.Point(85, 36)
        Me.cmdGetPrintInPrc.Name = "cmdGetPrintInPrc"
        Me.cmdGetPrintInPrc.Size = New System.Drawing.Size(118, 27)
        Me.cmdGetPrintInPrc.TabIndex = 0
        Me.cmdGetPrintInPrc.Text = "Get Print In Progress"
        Me.cmdGetPrintInPrc.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.cmdGetAddStatus)
        Me.TabPage1.Controls.Add(Me.cmdGetStatus)
        Me.TabPage1.Controls.Add(Me.txtTimeOut)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.cmdPrinterOK)
        Me.TabPage1.Controls.Add(Me.cmdGetTNTStatus)
        Me.TabPage1.Controls.Add(Me.cmdGetJamStatus)
        Me.TabPage1.Controls.Add(Me.cmdGetManDeselectStatus)
        Me.TabPage1.Controls.Add(Me.cmdGetLowPaperStatus)
        Me.TabPage1.Controls.Add(Me.cmdGetOutOfPaperStatus)
        Me.TabPage1.Controls.Add(Me.cmsGetheadLeverStatus)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(544, 261)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Status"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmdGetAddStatus
        '
        Me.cmdGetAddStatus.Location = New System.Drawing.Point(190, 113)
        Me.cmdGetAddStatus.Name = "cmdGetAddStatus"
        Me.cmdGetAddStatus.Size = New System.Drawing.Size(147, 65)
        Me.cmdGetAddStatus.TabIndex = 12
        Me.cmdGetAddStatus.Text = "Get Addressed Status (Version Number)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdGetAddStatus.UseVisualStyleBackColor = True
        '
        'cmdGetStatus
        '
        Me.cmdGetStatus.Location = New System.Drawing.Point(189, 82)
        Me.cmdGetStatus.Name = "cmdGetStatus"
        Me.cmdGetStatus.Size = New System.Drawing.Size(148, 25)
        Me.cmdGetStatus.TabIndex = 11
        Me.cmdGetStatus.Text = "Get Status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdGetStatus.UseVisualStyleBackColor = True
        '
        'txtTimeOut
        '
        Me.txtTimeOut.Location = New System.Drawing.Point(188, 52)
        Me.txtTimeOut.Name = "txtTimeOut"
        Me.txtTimeOut.Size = New System.Drawing.Size(146, 20)
        Me.txtTimeOut.TabIndex = 10
        Me.txtTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(185, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(149, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Status Timeout in Milliseconds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdPrinterOK
        '
        Me.cmdPrinterOK.Location = New System.Drawing.Point(367, 203)
        Me.cmdPrinterOK.Name = "cmdPrinterOK"
        Me.cmdPrinterOK.Size = New System.Drawing.Size(133, 23)
        Me.cmdPrinterOK.TabIndex = 7
        Me.cmdPrinterOK.Text = "Printer OK?"
        Me.cmdPrinterOK.UseVisualStyleBackColor = True
        '
        'cmdGetTNTStatus
        '
        Me.cmdGetTNTStatus.Location = New System.Drawing.Point(367, 174)
        Me.cmdGetTNTStatus.Name = "cmdGetTNTStatus"
        Me.cmdGetTNTStatus.Size = New System.Drawing.Size(133, 23)
        Me.cmdGetTNTStatus.TabIndex = 6
        Me.cmdGetTNTStatus.Text = "Ticket Not Taken?"
        Me.cmdGetTNTStatus.UseVisualStyleBackColor = True
        '
        'cmdGetJamStatus
        '
        Me.cmdGetJamStatus.Location = New System.Drawing.Point(367, 144)
        Me.cmdGetJamStatus.Name = "cmdGetJamStatus"
        Me.cmdGetJamStatus.Size = New System.Drawing.Size(133, 24)
        Me.cmdGetJamStatus.TabIndex = 5
        Me.cmdGetJamStatus.Text = "Jam Status"
        Me.cmdGetJamStatus.UseVisualStyleBackColor = True
        '
        'cmdGetManDeselectStatus
        '
        Me.cmdGetManDeselectStatus.Location = New System.Drawing.Point(367, 113)
        Me.cmdGetManDeselectStatus.Name = "cmdGetManDeselectStatus"
        Me.cmdGetManDeselectStatus.Size = New System.Drawing.Size(133, 25)
        Me.cmdGetManDeselectStatus.TabIndex = 4
        Me.cmdGetManDeselectStatus.Text = "Manual Deselect Status"
        Me.cmdGetManDeselectStatus.UseVisualStyleBackColor = True
        '
        'cmdGetLowPaperStatus
        '
        Me.cmdGetLowPaperStatus.Location = New System.Drawing.Point(367, 82)
        Me.cmdGetLowPaperStatus.Name = "cmdGetLowPaperStatus"
        Me.cmdGetLowPaperStatus.Size = New System.Drawing.Size(133, 25)
        Me.cmdGetLowPaperStatus.TabIndex = 3
        Me.cmdGetLowPaperStatus.Text = "Low Paper Status"
        Me.cmdGetLowPaperStatus.UseVisualStyleBackColor = True
        '
        'cmdGetOutOfPaperStatus
        '
        Me.cmdGetOutOfPaperStatus.Location = New System.Drawing.Point(367, 52)
        Me.cmdGetOutOfPaperStatus.Name = "cmdGetOutOfPaperStatus"
        Me.cmdGetOutOfPaperStatus.Size = New System.Drawing.Size(133, 24)
        Me.cmdGetOutOfPaperStatus.TabIndex = 2
        Me.cmdGetOutOfPaperStatus.Text = "Out Of Paper Status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdGetOutOfPaperStatus.UseVisualStyleBackColor = True
        '
        'cmsGetheadLeverStatus
        '
        Me.cmsGetheadLeverStatus.Location = New System.Drawing.Point(367, 22)
        Me.cmsGetheadLeverStatus.Name = "cmsGetheadLeverStatus"
        Me.cmsGetheadLeverStatus.Size = New System.Drawing.Size(134, 24)
        Me.cmsGetheadLeverStatus.TabIndex = 1
        Me.cmsGetheadLeverStatus.Text = "Get Head Lever Status" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmsGetheadLeverStatus.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bShort)
        Me.GroupBox1.Controls.Add(Me.bComplete)
        Me.GroupBox1.Controls.Add(Me.bPHTemp)
        Me.GroupBox1.Controls.Add(Me.bTicketCount)
        Me.GroupBox1.Controls.Add(Me.bExtended)
        Me.GroupBox1.Controls.Add(Me.bNormal)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(111, 185)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Status Type"
        '
        'bShort
        '
        Me.bShort.AutoSize = True
        Me.bShort.Location = New System.Drawing.Point(18, 36)
        Me.bShort.Name = "bShort"
        Me.bShort.Size = New System.Drawing.Size(50, 17)
        Me.bShort.TabIndex = 6
        Me.bShort.TabStop = True
        Me.bShort.Text = "Short" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bShort.UseVisualStyleBackColor = True
        '
        'bComplete
        '
        Me.bComplete.AutoSize = True
        Me.bComplete.Location = New System.Drawing.Point(18, 151)
        Me.bComplete.Name = "bComplete"
        Me.bComplete.Size = New System.Drawing.Size(69, 17)
        Me.bComplete.TabIndex = 5
        Me.bComplete.TabStop = True
        Me.bComplete.Text = "Complete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bComplete.UseVisualStyleBackColor = True
        '
        'bPHTemp
        '
        Me.bPHTemp.AutoSize = True
        Me.bPHTemp.Location = New System.Drawing.Point(18, 128)
        Me.bPHTemp.Name = "bPHTemp"
        Me.bPHTemp.Size = New System.Drawing.Size(70, 17)
        Me.bPHTemp.TabIndex = 4
        Me.bPHTemp.TabStop = True
        Me.bPHTemp.Text = "PH Temp" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bPHTemp.UseVisualStyleBackColor = True
        '
        'bTicketCount
        '
        Me.bTicketCount.AutoSize = True
        Me.bTicketCount.Location = New System.Drawing.Point(18, 105)
        Me.bTicketCount.Name = "bTicketCount"
        Me.bTicketCount.Size = New System.Drawing.Size(86, 17)
        Me.bTicketCount.TabIndex = 3
        Me.bTicketCount.TabStop = True
        Me.bTicketCount.Text = "Ticket Count" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bTicketCount.UseVisualStyleBackColor = True
        '
        'bExtended
        '
        Me.bExtended.AutoSize = True
        Me.bExtended.Location = New System.Drawing.Point(18, 82)
        Me.bExtended.Name = "bExtended"
        Me.bExtended.Size = New System.Drawing.Size(70, 17)
        Me.bExtended.TabIndex = 2
        Me.bExtended.TabStop = True
        Me.bExtended.Text = "Extended" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bExtended.UseVisualStyleBackColor = True
        '
        'bNormal
        '
        Me.bNormal.AutoSize = True
        Me.bNormal.Location = New System.Drawing.Point(18, 59)
        Me.bNormal.Name = "bNormal"
        Me.bNormal.Size = New System.Drawing.Size(58, 17)
        Me.bNormal.TabIndex = 1
        Me.bNormal.TabStop = True
        Me.bNormal.Text = "Normal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bNormal.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(29, 22)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(552, 287)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdSetFormSizePrint)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.txtActualLength)
        Me.TabPage4.Controls.Add(Me.txtActualWidth)
        Me.TabPage4.Controls.Add(Me.cmdSetSheetSize)
        Me.TabPage4.Controls.Add(Me.txtDesiredLength)
        Me.TabPage4.Controls.Add(Me.txtDesiredWidth)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(544, 261)
        Me.TabPage4.TabIndex = 7
        Me.TabPage4.Text = "Form Size"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdSetFormSizePrint
        '
        Me.cmdSetFormSizePrint.Location = New System.Drawing.Point(135, 191)
        Me.cmdSetFormSizePrint.Name = "cmdSetFormSizePrint"
        Me.cmdSetFormSizePrint.Size = New System.Drawing.Size(112, 25)
        Me.cmdSetFormSizePrint.TabIndex = 9
        Me.cmdSetFormSizePrint.Text = "Print Test"
        Me.cmdSetFormSizePrint.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(281, 91)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Actual Length"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(290, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Actual Width"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(44, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Desired Length"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(43, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Desired Width"
        '
        'txtActualLength
        '
        Me.txtActualLength.Location = New System.Drawing.Point(367, 86)
        Me.txtActualLength.Name = "txtActualLength"
        Me.txtActualLength.Size = New System.Drawing.Size(112, 20)
        Me.txtActualLength.TabIndex = 4
        '
        'txtActualWidth
        '
        Me.txtActualWidth.Location = New System.Drawing.Point(367, 42)
        Me.txtActualWidth.Name = "txtActualWidth"
        Me.txtActualWidth.Size = New System.Drawing.Size(112, 20)
        Me.txtActualWidth.TabIndex = 3
        '
        'cmdSetSheetSize
        '
        Me.cmdSetSheetSize.Location = New System.Drawing.Point(135, 140)
        Me.cmdSetSheetSize.Name = "cmdSetSheetSize"
        Me.cmdSetSheetSize.Size = New System.Drawing.Size(112, 25)
        Me.cmdSetSheetSize.TabIndex = 2
        Me.cmdSetSheetSize.Text = "Set Form Size"
        Me.cmdSetSheetSize.UseVisualStyleBackColor = True
        '
        'txtDesiredLength
        '
        Me.txtDesiredLength.Location = New System.Drawing.Point(135, 86)
        Me.txtDesiredLength.Name = "txtDesiredLength"
        Me.txtDesiredLength.Size = New System.Drawing.Size(112, 20)
        Me.txtDesiredLength.TabIndex = 1
        Me.txtDesiredLength.Text = "11.0"
        '
        'txtDesiredWidth
        '
        Me.txtDesiredWidth.Location = New System.Drawing.Point(135, 42)
        Me.txtDesiredWidth.Name = "txtDesiredWidth"
        Me.txtDesiredWidth.Size = New System.Drawing.Size(112, 20)
        Me.txtDesiredWidth.TabIndex = 0
        Me.txtDesiredWidth.Text = "8.5"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.cmdSetOrientMode)
        Me.TabPage8.Controls.Add(Me.cmdOrientPrint)
        Me.TabPage8.Controls.Add(Me.bOrientLandscape)
        Me.TabPage8.Controls.Add(Me.bOrientPortrait)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(544, 261)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Orientation"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'cmdSetOrientMode
        '
        Me.cmdSetOrientMode.Location = New System.Drawing.Point(75, 120)
        Me.cmdSetOrientMode.Name = "cmdSetOrientMode"
        Me.cmdSetOrientMode.Size = New System.Drawing.Size(123, 27)
        Me.cmdSetOrientMode.TabIndex = 3
        Me.cmdSetOrientMode.Text = "Set Orientation"
        Me.cmdSetOrientMode.UseVisualStyleBackColor = True
        '
        'cmdOrientPrint
        '
        Me.cmdOrientPrint.Location = New System.Drawing.Point(76, 174)
        Me.cmdOrientPrint.Name = "cmdOrientPrint"
        Me.cmdOrientPrint.Size = New System.Drawing.Size(123, 28)
        Me.cmdOrientPrint.TabIndex = 2
        Me.cmdOrientPrint.Text = "Print Test"
        Me.cmdOrientPrint.UseVisualStyleBackColor = True
        '
        'bOrientLandscape
        '
        Me.bOrientLandscape.AutoSize = True
        Me.bOrientLandscape.Location = New System.Drawing.Point(76, 84)
        Me.bOrientLandscape.Name = "bOrientLandscape"
        Me.bOrientLandscape.Size = New System.Drawing.Size(108, 17)
        Me.bOrientLandscape.TabIndex = 1
        Me.bOrientLandscape.Text = "Landscape Mode"
        Me.bOrientLandscape.UseVisualStyleBackColor = True
        '
        'bOrientPortrait
        '
        Me.bOrientPortrait.AutoSize = True
        Me.bOrientPortrait.Checked = True
        Me.bOrientPortrait.Location = New System.Drawing.Point(76, 47)
        Me.bOrientPortrait.Name = "bOrientPortrait"
        Me.bOrientPortrait.Size = New System.Drawing.Size(88, 17)
        Me.bOrientPortrait.TabIndex = 0
        Me.bOrientPortrait.TabStop = True
        Me.bOrientPortrait.Text = "Portrait Mode"
        Me.bOrientPortrait.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox2)
        Me.TabPage9.Controls.Add(Me.cmdCutPacketTest)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(544, 261)
        Me.TabPage9.TabIndex = 9
        Me.TabPage9.Text = "Cut packeting"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bCutDisable)
        Me.GroupBox2.Controls.Add(Me.bCutLast)
        Me.GroupBox2.Controls.Add(Me.bEvery5th)
        Me.GroupBox2.Controls.Add(Me.bEvery4th)
        Me.GroupBox2.Controls.Add(Me.bEveryThird)
        Me.GroupBox2.Controls.Add(Me.bEvery2nd)
        Me.GroupBox2.Controls.Add(Me.bCutAll)
        Me.GroupBox2.Location = New System.Drawing.Point(56, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(151, 197)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cut Packeting"
        '
        'bCutDisable
        '
        Me.bCutDisable.AutoSize = True
        Me.bCutDisable.Location = New System.Drawing.Point(31, 159)
        Me.bCutDisable.Name = "bCutDisable"
        Me.bCutDisable.Size = New System.Drawing.Size(79, 17)
        Me.bCutDisable.TabIndex = 7
        Me.bCutDisable.TabStop = True
        Me.bCutDisable.Text = "Disable Cut" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bCutDisable.UseVisualStyleBackColor = True
        '
        'bCutLast
        '
        Me.bCutLast.AutoSize = True
        Me.bCutLast.Location = New System.Drawing.Point(31, 136)
        Me.bCutLast.Name = "bCutLast"
        Me.bCutLast.Size = New System.Drawing.Size(64, 17)
        Me.bCutLast.TabIndex = 6
        Me.bCutLast.TabStop = True
        Me.bCutLast.Text = "Cut Last"
        Me.bCutLast.UseVisualStyleBackColor = True
        '
        'bEvery5th
        '
        Me.bEvery5th.AutoSize = True
        Me.bEvery5th.Location = New System.Drawing.Point(31, 113)
        Me.bEvery5th.Name = "bEvery5th"
        Me.bEvery5th.Size = New System.Drawing.Size(89, 17)
        Me.bEvery5th.TabIndex = 5
        Me.bEvery5th.TabStop = True
        Me.bEvery5th.Text = "Cut Every 5th" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bEvery5th.UseVisualStyleBackColor = True
        '
        'bEvery4th
        '
        Me.bEvery4th.AutoSize = True
        Me.bEvery4th.Location = New System.Drawing.Point(31, 90)
        Me.bEvery4th.Name = "bEvery4th"
        Me.bEvery4th.Size = New System.Drawing.Size(89, 17)
        Me.bEvery4th.TabIndex = 4
        Me.bEvery4th.TabStop = True
        Me.bEvery4th.Text = "Cut Every 4th" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bEvery4th.UseVisualStyleBackColor = True
        '
        'bEveryThird
        '
        Me.bEveryThird.AutoSize = True
        Me.bEveryThird.Location = New System.Drawing.Point(31, 67)
        Me.bEveryThird.Name = "bEveryThird"
        Me.bEveryThird.Size = New System.Drawing.Size(98, 17)
        Me.bEveryThird.TabIndex = 3
        Me.bEveryThird.TabStop = True
        Me.bEveryThird.Text = "Cut Every Third" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bEveryThird.UseVisualStyleBackColor = True
        '
        'bEvery2nd
        '
        Me.bEvery2nd.AutoSize = True
        Me.bEvery2nd.Location = New System.Drawing.Point(31, 44)
        Me.bEvery2nd.Name = "bEvery2nd"
        Me.bEvery2nd.Size = New System.Drawing.Size(91, 17)
        Me.bEvery2nd.TabIndex = 2
        Me.bEvery2nd.TabStop = True
        Me.bEvery2nd.Text = "Cut every 2nd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bEvery2nd.UseVisualStyleBackColor = True
        '
        'bCutAll
        '
        Me.bCutAll.AutoSize = True
        Me.bCutAll.Location = New System.Drawing.Point(31, 21)
        Me.bCutAll.Name = "bCutAll"
        Me.bCutAll.Size = New System.Drawing.Size(104, 17)
        Me.bCutAll.TabIndex = 1
        Me.bCutAll.TabStop = True
        Me.bCutAll.Text = "Cut Every Ticket" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.bCutAll.UseVisualStyleBackColor = True
        '
        'cmdCutPacketTest
        '
        Me.cmdCutPacketTest.Location = New System.Drawing.Point(291, 105)
        Me.cmdCutPacketTest.Name = "cmdCutPacketTest"
        Me.cmdCutPacketTest.Size = New System.Drawing.Size(140, 33)
        Me.cmdCutPacketTest.TabIndex = 0
        Me.cmdCutPacketTest.Text = "Cut Packeting Test"
        Me.cmdCutPacketTest.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.cmdRFIDWriteTagStatus)
        Me.TabPage6.Controls.Add(Me.cmdRFIDReadTagStatus)
        Me.TabPage6.Controls.Add(Me.txtRFIDWriteTag)
        Me.TabPage6.Controls.Add(Me.txtRFIDReadTag)
        Me.TabPage6.Controls.Add(Me.grpRFIDCustomCommand)
        Me.TabPage6.Controls.Add(Me.cmdRFIDWriteTag)
        Me.TabPage6.Controls.Add(Me.cmdRFIDReadTag)
        Me.TabPage6.Controls.Add(Me.cmdReadRFIDStock)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(544, 261)
        Me.TabPage6.TabIndex = 10
        Me.TabPage6.Text = "RFID"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'cmdRFIDWriteTagStatus
        '
        Me.cmdRFIDWriteTagStatus.Location = New System.Drawing.Point(3, 147)
        Me.cmdRFIDWriteTagStatus.Name = "cmdRFIDWriteTagStatus"
        Me.cmdRFIDWriteTagStatus.Size = New System.Drawing.Size(130, 23)
        Me.cmdRFIDWriteTagStatus.TabIndex = 15
        Me.cmdRFIDWriteTagStatus.Text = "Write Tag Status"
        Me.cmdRFIDWriteTagStatus.UseVisualStyleBackColor = True
        '
        'cmdRFIDReadTagStatus
        '
        Me.cmdRFIDReadTagStatus.Location = New System.Drawing.Point(3, 78)
        Me.cmdRFIDReadTagStatus.Name = "cmdRFIDReadTagStatus"
        Me.cmdRFIDReadTagStatus.Size = New System.Drawing.Size(130, 23)
        Me.cmdRFIDReadTagStatus.TabIndex = 14
        Me.cmdRFIDReadTagStatus.Text = "Read Tag Status"
        Me.cmdRFIDReadTagStatus.UseVisualStyleBackColor = True
        '
        'txtRFIDWriteTag
        '
        Me.txtRFIDWriteTag.Location = New System.Drawing.Point(139, 120)
        Me.txtRFIDWriteTag.Name = "txtRFIDWriteTag"
        Me.txtRFIDWriteTag.Size = New System.Drawing.Size(399, 20)
        Me.txtRFIDWriteTag.TabIndex = 13
        Me.txtRFIDWriteTag.Text = "E,0,10,0123456789"
        '
        'txtRFIDReadTag
        '
        Me.txtRFIDReadTag.Location = New System.Drawing.Point(139, 52)
        Me.txtRFIDReadTag.Name = "txtRFIDReadTag"
        Me.txtRFIDReadTag.Size = New System.Drawing.Size(399, 20)
        Me.txtRFIDReadTag.TabIndex = 12
        Me.txtRFIDReadTag.Text = "E,0,128"
        '
        'grpRFIDCustomCommand
        '
        Me.grpRFIDCustomCommand.Controls.Add(Me.lblRFIDCustomRequest)
        Me.grpRFIDCustomCommand.Controls.Add(Me.txtRFIDCustomRequest)
        Me.grpRFIDCustomCommand.Controls.Add(Me.cmdRFIDCustomRequest)
        Me.grpRFIDCustomCommand.Location = New System.Drawing.Point(3, 191)
        Me.grpRFIDCustomCommand.Name = "grpRFIDCustomCommand"
        Me.grpRFIDCustomCommand.Size = New System.Drawing.Size(535, 49)
        Me.grpRFIDCustomCommand.TabIndex = 11
        Me.grpRFIDCustomCommand.TabStop = False
        Me.grpRFIDCustomCommand.Text = "Custom Command"
        '
        'lblRFIDCustomRequest
        '
        Me.lblRFIDCustomRequest.AutoSize = True
        Me.lblRFIDCustomRequest.Location = New System.Drawing.Point(157, 24)
        Me.lblRFIDCustomRequest.Name = "lblRFIDCustomRequest"
        Me.lblRFIDCustomRequest.Size = New System.Drawing.Size(57, 13)
        Me.lblRFIDCustomRequest.TabIndex = 6
        Me.lblRFIDCustomRequest.Text = "Esc (0x1b)"
        Me.lblRFIDCustomRequest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFIDCustomRequest
        '
        Me.txtRFIDCustomRequest.Location = New System.Drawing.Point(220, 21)
        Me.txtRFIDCustomRequest.Name = "txtRFIDCustomRequest"
        Me.txtRFIDCustomRequest.Size = New System.Drawing.Size(309, 20)
        Me.txtRFIDCustomRequest.TabIndex = 5
        Me.txtRFIDCustomRequest.Text = "RFS000"
        '
        'cmdRFIDCustomRequest
        '
        Me.cmdRFIDCustomRequest.Location = New System.Drawing.Point(14, 19)
        Me.cmdRFIDCustomRequest.Name = "cmdRFIDCustomRequest"
        Me.cmdRFIDCustomRequest.Size = New System.Drawing.Size(116, 23)
        Me.cmdRFIDCustomRequest.TabIndex = 4
        Me.cmdRFIDCustomRequest.Text = "Send"
        Me.cmdRFIDCustomRequest.UseVisualStyleBackColor = True
        '
        'cmdRFIDWriteTag
        '
        Me.cmdRFIDWriteTag.Location = New System.Drawing.Point(3, 118)
        Me.cmdRFIDWriteTag.Name = "cmdRFIDWriteTag"
        Me.cmdRFIDWriteTag.Size = New System.Drawing.Size(130, 23)
        Me.cmdRFIDWriteTag.TabIndex = 10
        Me.cmdRFIDWriteTag.Text = "Write Tag"
        Me.cmdRFIDWriteTag.UseVisualStyleBackColor = True
        '
        'cmdRFIDReadTag
        '
        Me.cmdRFIDReadTag.Location = New System.Drawing.Point(3, 49)
        Me.cmdRFIDReadTag.Name = "cmdRFIDReadTag"
        Me.cmdRFIDReadTag.Size = New System.Drawing.Size(130, 23)
        Me.cmdRFIDReadTag.TabIndex = 9
        Me.cmdRFIDReadTag.Text = "Read Tag"
        Me.cmdRFIDReadTag.UseVisualStyleBackColor = True
        '
        'cmdReadRFIDStock
        '
        Me.cmdReadRFIDStock.Location = New System.Drawing.Point(3, 20)
        Me.cmdReadRFIDStock.Name = "cmdReadRFIDStock"
        Me.cmdReadRFIDStock.Size = New System.Drawing.Size(130, 23)
        Me.cmdReadRFIDStock.TabIndex = 8
        Me.cmdReadRFIDStock.Text = "Read Stock Status"
        Me.cmdReadRFIDStock.UseVisualStyleBackColor = True
        '
        'btnPtrIsPipe
        '
        Me.btnPtrIsPipe.Location = New System.Drawing.Point(182, 110)
        Me.btnPtrIsPipe.Name = "btnPtrIsPipe"
        Me.btnPtrIsPipe.Size = New System.Drawing.Size(144, 30)
        Me.btnPtrIsPipe.TabIndex = 2
        Me.btnPtrIsPipe.Text = "Is Pipe ?"
        Me.btnPtrIsPipe.UseVisualStyleBackColor = True
        '
        'btnPtrGetCompleteStatus
        '
        Me.btnPtrGetCompleteStatus.Location = New System.Drawing.Point(182, 146)
        Me.btnPtrGetCompleteStatus.Name = "btnPtrGetCompleteStatus"
        Me.btnPtrGetCompleteStatus.Size = New System.Drawing.Size(144, 30)
        Me.btnPtrGetCompleteStatus.TabIndex = 3
        Me.btnPtrGetCompleteStatus.Text = "Get Complete Status"
        Me.btnPtrGetCompleteStatus.UseVisualStyleBackColor = True
        '
        'VBGetStatusOnlyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 616)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtReady)
        Me.Controls.Add(Me.txtErrorCode)
        Me.Controls.Add(Me.txtCount)
        Me.Controls.Add(Me.txtTemp)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.txtLength)
        Me.Controls.Add(Me.txtBits)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.txtAsciiStatus)
        Me.Controls.Add(Me.txtRawStatus)
        Me.Controls.Add(Me.txtPrinterName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "VBGetStatusOnlyForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VB.NET Get Status Demo (V2.0.0.9 2018-10-23)"
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.grpRFIDCustomCommand.ResumeLayout(False)
        Me.grpRFIDCustomCommand.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPrinterName As System.Windows.Forms.TextBox
    Friend WithEvents txtRawStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtAsciiStatus As System.Windows.Forms.TextBox
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBits As System.Windows.Forms.TextBox
    Friend WithEvents txtLength As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtCount As System.Windows.Forms.TextBox
    Friend WithEvents txtErrorCode As System.Windows.Forms.TextBox
    Friend WithEvents txtReady As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSetNewPrinter As System.Windows.Forms.Button
    Friend WithEvents txtNewPrinter As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents cmdGetAddStatus As System.Windows.Forms.Button
    Friend WithEvents cmdGetStatus As System.Windows.Forms.Button
    Friend WithEvents txtTimeOut As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdPrinterOK As System.Windows.Forms.Button
    Friend WithEvents cmdGetTNTStatus As System.Windows.Forms.Button
    Friend WithEvents cmdGetJamStatus As System.Windows.Forms.Button
    Friend WithEvents cmdGetManDeselectStatus As System.Windows.Forms.Button
    Friend WithEvents cmdGetLowPaperStatus As System.Windows.Forms.Button
    Friend WithEvents cmdGetOutOfPaperStatus As System.Windows.Forms.Button
    Friend WithEvents cmsGetheadLeverStatus As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bShort As System.Windows.Forms.RadioButton
    Friend WithEvents bComplete As System.Windows.Forms.RadioButton
    Friend WithEvents bPHTemp As System.Windows.Forms.RadioButton
    Friend WithEvents bTicketCount As System.Windows.Forms.RadioButton
    Friend WithEvents bExtended As System.Windows.Forms.RadioButton
    Friend WithEvents bNormal As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdStopTimer As System.Windows.Forms.Button
    Friend WithEvents cmdStartTimer As System.Windows.Forms.Button
    Friend WithEvents txtTimedCount As System.Windows.Forms.TextBox
    Friend WithEvents cmdGetLMVersion As System.Windows.Forms.Button
    Friend WithEvents cmdGetPortName As System.Windows.Forms.Button
    Friend WithEvents cmdGetPrinterName As System.Windows.Forms.Button
    Friend WithEvents cmdGetPrintInPrc As System.Windows.Forms.Button
    Friend WithEvents cmdGetProgress As System.Windows.Forms.Button
    Friend WithEvents cmbKeyList As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPrinterKeyList As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtKeyValue As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPrinterKeyValue As System.Windows.Forms.TextBox
    Friend WithEvents cmdSetPrtRegistryKey As System.Windows.Forms.Button
    Friend WithEvents cmdSetRegistryKey As System.Windows.Forms.Button
    Friend WithEvents cmdGetDriverVersion As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtActualLength As System.Windows.Forms.TextBox
    Friend WithEvents txtActualWidth As System.Windows.Forms.TextBox
    Friend WithEvents cmdSetSheetSize As System.Windows.Forms.Button
    Friend WithEvents txtDesiredLength As System.Windows.Forms.TextBox
    Friend WithEvents txtDesiredWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdSetFormSizePrint As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents cmdOrientPrint As System.Windows.Forms.Button
    Friend WithEvents bOrientLandscape As System.Windows.Forms.RadioButton
    Friend WithEvents bOrientPortrait As System.Windows.Forms.RadioButton
    Friend WithEvents cmdSetOrientMode As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents cmdCutPacketTest As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents bCutDisable As System.Windows.Forms.RadioButton
    Friend WithEvents bCutLast As System.Windows.Forms.RadioButton
    Friend WithEvents bEvery5th As System.Windows.Forms.RadioButton
    Friend WithEvents bEvery4th As System.Windows.Forms.RadioButton
    Friend WithEvents bEveryThird As System.Windows.Forms.RadioButton
    Friend WithEvents bEvery2nd As System.Windows.Forms.RadioButton
    Friend WithEvents bCutAll As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Private WithEvents txtRFIDWriteTag As System.Windows.Forms.TextBox
    Private WithEvents txtRFIDReadTag As System.Windows.Forms.TextBox
    Private WithEvents grpRFIDCustomCommand As System.Windows.Forms.GroupBox
    Private WithEvents lblRFIDCustomRequest As System.Windows.Forms.Label
    Private WithEvents txtRFIDCustomRequest As System.Windows.Forms.TextBox
    Private WithEvents cmdRFIDCustomRequest As System.Windows.Forms.Button
    Private WithEvents cmdRFIDWriteTag As System.Windows.Forms.Button
    Private WithEvents cmdRFIDReadTag As System.Windows.Forms.Button
    Private WithEvents cmdReadRFIDStock As System.Windows.Forms.Button
    Private WithEvents cmdRFIDWriteTagStatus As System.Windows.Forms.Button
    Private WithEvents cmdRFIDReadTagStatus As System.Windows.Forms.Button
    Friend WithEvents cmdGetDLLVersion As System.Windows.Forms.Button
    Friend WithEvents btnPtrGetCompleteStatus As System.Windows.Forms.Button
    Friend WithEvents btnPtrIsPipe As System.Windows.Forms.Button
End Class
