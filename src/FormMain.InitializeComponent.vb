Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Dim Legend27 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea28 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend28 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim ChartArea11 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend11 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea15 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend15 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea16 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend16 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series15 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea17 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend17 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series16 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea18 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea19 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend18 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series17 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea20 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend19 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series18 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea21 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend20 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series19 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea22 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend21 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series20 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.ButtonOpenMain = New System.Windows.Forms.Button()
        Me.OpenFileDialogDatFile = New System.Windows.Forms.OpenFileDialog()
        Me.TextBoxFileNameMain = New System.Windows.Forms.TextBox()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageMain = New System.Windows.Forms.TabPage()
        Me.TextBoxLineSTR = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTHR = New System.Windows.Forms.TextBox()
        Me.TextBoxLineLatR = New System.Windows.Forms.TextBox()
        Me.TextBoxLineSTM = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTHM = New System.Windows.Forms.TextBox()
        Me.TextBoxLineLatM = New System.Windows.Forms.TextBox()
        Me.TextBoxLineLongR = New System.Windows.Forms.TextBox()
        Me.TextBoxLineRPMR = New System.Windows.Forms.TextBox()
        Me.TextBoxLineLongM = New System.Windows.Forms.TextBox()
        Me.TextBoxLineRPMM = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTime1 = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTimeSpan1 = New System.Windows.Forms.TextBox()
        Me.TextBoxHanrei1 = New System.Windows.Forms.TextBox()
        Me.PictureBoxST = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTH = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLat = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLong = New System.Windows.Forms.PictureBox()
        Me.PictureBoxRpm = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBoxTHPer = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBoxRpmAve = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBoxRpmMax = New System.Windows.Forms.TextBox()
        Me.TextBoxRpmMin = New System.Windows.Forms.TextBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPageSub = New System.Windows.Forms.TabPage()
        Me.TextBoxLineCurrentR = New System.Windows.Forms.TextBox()
        Me.TextBoxLineBattVR = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTemp2R = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTemp1R = New System.Windows.Forms.TextBox()
        Me.TextBoxLineCurrentM = New System.Windows.Forms.TextBox()
        Me.TextBoxLineBattVM = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTemp2M = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTemp1M = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTime2 = New System.Windows.Forms.TextBox()
        Me.TextBoxLineTimeSpan2 = New System.Windows.Forms.TextBox()
        Me.TextBoxHanrei2 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxMAH = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxCurAve = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxVoltAve = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxVoltS = New System.Windows.Forms.TextBox()
        Me.TextBoxVoltE = New System.Windows.Forms.TextBox()
        Me.Chart2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPageInfo = New System.Windows.Forms.TabPage()
        Me.TabControlDataGrid = New System.Windows.Forms.TabControl()
        Me.TabPageDataGridMain = New System.Windows.Forms.TabPage()
        Me.TextBoxMainAveLap = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBoxRecTimeMain = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBoxMainSimBestLap = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBoxMainBestSector5 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBoxMainBestSector4 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBoxMainBestSector3 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBoxMainBestSector2 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBoxMainBestSector1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBoxMainBestLap = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.DataGridViewMain = New System.Windows.Forms.DataGridView()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBoxLoggerSerialMain = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxFileDateTimeMain = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxHeaderDateTimeMain = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxDataFormatIDMain = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxFirmwareIDMain = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ButtonLapTimeEdit = New System.Windows.Forms.Button()
        Me.TabPageDataGridRef = New System.Windows.Forms.TabPage()
        Me.TextBoxRefAveLap = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBoxRecTimeRef = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBoxRefSimBestLap = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBoxRefBestSector5 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBoxRefBestSector4 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBoxRefBestSector3 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBoxRefBestSector2 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBoxRefBestSector1 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBoxRefBestLap = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.DataGridViewRef = New System.Windows.Forms.DataGridView()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBoxLoggerSerialRef = New System.Windows.Forms.TextBox()
        Me.TextBoxFileDateTimeRef = New System.Windows.Forms.TextBox()
        Me.TextBoxHeaderDateTimeRef = New System.Windows.Forms.TextBox()
        Me.TextBoxDataFormatIDRef = New System.Windows.Forms.TextBox()
        Me.TextBoxFirmwareIDRef = New System.Windows.Forms.TextBox()
        Me.TabPageConfig = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxGMaxLat = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBoxLapTimeMin = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBoxRpmRangeMin = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBoxTempRange = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBoxCurrentRange = New System.Windows.Forms.ComboBox()
        Me.CheckBoxRecV = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRpmFilter = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxBattRange = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBoxGMaxLong = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxRpmRange = New System.Windows.Forms.TextBox()
        Me.CheckBoxAccVect = New System.Windows.Forms.CheckBox()
        Me.CheckBoxGFilter = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAccZ = New System.Windows.Forms.CheckBox()
        Me.TabPageSummary = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ChartSum1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ChartSum2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ChartSum3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ChartSum4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ChartSum5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ChartSum6 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.ChartSum7 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.ChartSum8 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ButtonSummaryDataLoad = New System.Windows.Forms.Button()
        Me.TabPageMov = New System.Windows.Forms.TabPage()
        Me.ButtonMovPlay = New System.Windows.Forms.Button()
        Me.ButtonMovFileOpen = New System.Windows.Forms.Button()
        Me.ButtonMovStartPos = New System.Windows.Forms.Button()
        Me.TextBoxMovStartPos = New System.Windows.Forms.TextBox()
        Me.TextBoxMovFileName = New System.Windows.Forms.TextBox()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.TextBoxFileNameRef = New System.Windows.Forms.TextBox()
        Me.ButtonOpenRef = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBoxRefLap = New System.Windows.Forms.ComboBox()
        Me.ComboBoxMainLap = New System.Windows.Forms.ComboBox()
        Me.PictureBoxClearMain = New System.Windows.Forms.PictureBox()
        Me.PictureBoxClearRef = New System.Windows.Forms.PictureBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialogMovFile = New System.Windows.Forms.OpenFileDialog()
        Me.TimerMovStop = New System.Windows.Forms.Timer(Me.components)
        Me.TextBoxLapsAndTimeMain = New System.Windows.Forms.TextBox()
        Me.TextBoxLapsAndTimeRef = New System.Windows.Forms.TextBox()
        Me.LabelLine = New System.Windows.Forms.Label()
        Me.ButtonSectA = New System.Windows.Forms.Button()
        Me.ButtonSect1 = New System.Windows.Forms.Button()
        Me.ButtonSect2 = New System.Windows.Forms.Button()
        Me.ButtonSect3 = New System.Windows.Forms.Button()
        Me.ButtonSect4 = New System.Windows.Forms.Button()
        Me.ButtonSect5 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPageMain.SuspendLayout()
        CType(Me.PictureBoxST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRpm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSub.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageInfo.SuspendLayout()
        Me.TabControlDataGrid.SuspendLayout()
        Me.TabPageDataGridMain.SuspendLayout()
        CType(Me.DataGridViewMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDataGridRef.SuspendLayout()
        CType(Me.DataGridViewRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageConfig.SuspendLayout()
        Me.TabPageSummary.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.ChartSum1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.ChartSum2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.ChartSum3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.ChartSum4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.ChartSum5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.ChartSum6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.ChartSum7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.ChartSum8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageMov.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxClearMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxClearRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOpenMain
        '
        Me.ButtonOpenMain.Location = New System.Drawing.Point(298, 1)
        Me.ButtonOpenMain.Name = "ButtonOpenMain"
        Me.ButtonOpenMain.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpenMain.TabIndex = 0
        Me.ButtonOpenMain.TabStop = False
        Me.ButtonOpenMain.Text = "Open"
        Me.ButtonOpenMain.UseVisualStyleBackColor = True
        '
        'OpenFileDialogDatFile
        '
        Me.OpenFileDialogDatFile.Filter = "Data File(*.DAT;*.dat)|*.dat;*.Dat"
        '
        'TextBoxFileNameMain
        '
        Me.TextBoxFileNameMain.Location = New System.Drawing.Point(60, 5)
        Me.TextBoxFileNameMain.Name = "TextBoxFileNameMain"
        Me.TextBoxFileNameMain.ReadOnly = True
        Me.TextBoxFileNameMain.Size = New System.Drawing.Size(210, 19)
        Me.TextBoxFileNameMain.TabIndex = 7
        Me.TextBoxFileNameMain.TabStop = False
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSave.Location = New System.Drawing.Point(834, 5)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(43, 45)
        Me.ButtonSave.TabIndex = 8
        Me.ButtonSave.TabStop = False
        Me.ButtonSave.Text = "CSV Exp."
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 19)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Main"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageMain)
        Me.TabControl1.Controls.Add(Me.TabPageSub)
        Me.TabControl1.Controls.Add(Me.TabPageInfo)
        Me.TabControl1.Controls.Add(Me.TabPageConfig)
        Me.TabControl1.Controls.Add(Me.TabPageSummary)
        Me.TabControl1.Controls.Add(Me.TabPageMov)
        Me.TabControl1.Location = New System.Drawing.Point(1, 65)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(883, 497)
        Me.TabControl1.TabIndex = 45
        Me.TabControl1.TabStop = False
        '
        'TabPageMain
        '
        Me.TabPageMain.Controls.Add(Me.TextBoxLineSTR)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineTHR)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineLatR)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineSTM)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineTHM)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineLatM)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineLongR)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineRPMR)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineLongM)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineRPMM)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineTime1)
        Me.TabPageMain.Controls.Add(Me.TextBoxLineTimeSpan1)
        Me.TabPageMain.Controls.Add(Me.TextBoxHanrei1)
        Me.TabPageMain.Controls.Add(Me.PictureBoxST)
        Me.TabPageMain.Controls.Add(Me.PictureBoxTH)
        Me.TabPageMain.Controls.Add(Me.PictureBoxLat)
        Me.TabPageMain.Controls.Add(Me.PictureBoxLong)
        Me.TabPageMain.Controls.Add(Me.PictureBoxRpm)
        Me.TabPageMain.Controls.Add(Me.GroupBox5)
        Me.TabPageMain.Controls.Add(Me.GroupBox4)
        Me.TabPageMain.Controls.Add(Me.Chart1)
        Me.TabPageMain.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMain.Name = "TabPageMain"
        Me.TabPageMain.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMain.Size = New System.Drawing.Size(875, 471)
        Me.TabPageMain.TabIndex = 0
        Me.TabPageMain.Text = "Main"
        Me.TabPageMain.UseVisualStyleBackColor = True
        '
        'TextBoxLineSTR
        '
        Me.TextBoxLineSTR.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineSTR.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineSTR.Location = New System.Drawing.Point(763, 245)
        Me.TextBoxLineSTR.Name = "TextBoxLineSTR"
        Me.TextBoxLineSTR.ReadOnly = True
        Me.TextBoxLineSTR.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineSTR.TabIndex = 90
        Me.TextBoxLineSTR.Text = "0"
        Me.TextBoxLineSTR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineSTR.Visible = False
        '
        'TextBoxLineTHR
        '
        Me.TextBoxLineTHR.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineTHR.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineTHR.Location = New System.Drawing.Point(763, 188)
        Me.TextBoxLineTHR.Name = "TextBoxLineTHR"
        Me.TextBoxLineTHR.ReadOnly = True
        Me.TextBoxLineTHR.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTHR.TabIndex = 89
        Me.TextBoxLineTHR.Text = "0"
        Me.TextBoxLineTHR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTHR.Visible = False
        '
        'TextBoxLineLatR
        '
        Me.TextBoxLineLatR.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineLatR.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineLatR.Location = New System.Drawing.Point(763, 143)
        Me.TextBoxLineLatR.Name = "TextBoxLineLatR"
        Me.TextBoxLineLatR.ReadOnly = True
        Me.TextBoxLineLatR.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineLatR.TabIndex = 88
        Me.TextBoxLineLatR.Text = "0"
        Me.TextBoxLineLatR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineLatR.Visible = False
        '
        'TextBoxLineSTM
        '
        Me.TextBoxLineSTM.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineSTM.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineSTM.Location = New System.Drawing.Point(721, 245)
        Me.TextBoxLineSTM.Name = "TextBoxLineSTM"
        Me.TextBoxLineSTM.ReadOnly = True
        Me.TextBoxLineSTM.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineSTM.TabIndex = 87
        Me.TextBoxLineSTM.Text = "0"
        Me.TextBoxLineSTM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineSTM.Visible = False
        '
        'TextBoxLineTHM
        '
        Me.TextBoxLineTHM.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineTHM.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineTHM.Location = New System.Drawing.Point(721, 188)
        Me.TextBoxLineTHM.Name = "TextBoxLineTHM"
        Me.TextBoxLineTHM.ReadOnly = True
        Me.TextBoxLineTHM.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTHM.TabIndex = 86
        Me.TextBoxLineTHM.Text = "0"
        Me.TextBoxLineTHM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTHM.Visible = False
        '
        'TextBoxLineLatM
        '
        Me.TextBoxLineLatM.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineLatM.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineLatM.Location = New System.Drawing.Point(721, 143)
        Me.TextBoxLineLatM.Name = "TextBoxLineLatM"
        Me.TextBoxLineLatM.ReadOnly = True
        Me.TextBoxLineLatM.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineLatM.TabIndex = 85
        Me.TextBoxLineLatM.Text = "0"
        Me.TextBoxLineLatM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineLatM.Visible = False
        '
        'TextBoxLineLongR
        '
        Me.TextBoxLineLongR.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineLongR.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineLongR.Location = New System.Drawing.Point(763, 96)
        Me.TextBoxLineLongR.Name = "TextBoxLineLongR"
        Me.TextBoxLineLongR.ReadOnly = True
        Me.TextBoxLineLongR.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineLongR.TabIndex = 84
        Me.TextBoxLineLongR.Text = "0"
        Me.TextBoxLineLongR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineLongR.Visible = False
        '
        'TextBoxLineRPMR
        '
        Me.TextBoxLineRPMR.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineRPMR.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineRPMR.Location = New System.Drawing.Point(763, 53)
        Me.TextBoxLineRPMR.Name = "TextBoxLineRPMR"
        Me.TextBoxLineRPMR.ReadOnly = True
        Me.TextBoxLineRPMR.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineRPMR.TabIndex = 83
        Me.TextBoxLineRPMR.Text = "0"
        Me.TextBoxLineRPMR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineRPMR.Visible = False
        '
        'TextBoxLineLongM
        '
        Me.TextBoxLineLongM.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineLongM.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineLongM.Location = New System.Drawing.Point(721, 96)
        Me.TextBoxLineLongM.Name = "TextBoxLineLongM"
        Me.TextBoxLineLongM.ReadOnly = True
        Me.TextBoxLineLongM.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineLongM.TabIndex = 82
        Me.TextBoxLineLongM.Text = "0"
        Me.TextBoxLineLongM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineLongM.Visible = False
        '
        'TextBoxLineRPMM
        '
        Me.TextBoxLineRPMM.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineRPMM.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineRPMM.Location = New System.Drawing.Point(721, 53)
        Me.TextBoxLineRPMM.Name = "TextBoxLineRPMM"
        Me.TextBoxLineRPMM.ReadOnly = True
        Me.TextBoxLineRPMM.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineRPMM.TabIndex = 79
        Me.TextBoxLineRPMM.Text = "0"
        Me.TextBoxLineRPMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineRPMM.Visible = False
        '
        'TextBoxLineTime1
        '
        Me.TextBoxLineTime1.Location = New System.Drawing.Point(721, 432)
        Me.TextBoxLineTime1.Name = "TextBoxLineTime1"
        Me.TextBoxLineTime1.ReadOnly = True
        Me.TextBoxLineTime1.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTime1.TabIndex = 78
        Me.TextBoxLineTime1.Text = "0"
        Me.TextBoxLineTime1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTime1.Visible = False
        '
        'TextBoxLineTimeSpan1
        '
        Me.TextBoxLineTimeSpan1.Location = New System.Drawing.Point(721, 5)
        Me.TextBoxLineTimeSpan1.Name = "TextBoxLineTimeSpan1"
        Me.TextBoxLineTimeSpan1.ReadOnly = True
        Me.TextBoxLineTimeSpan1.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTimeSpan1.TabIndex = 61
        Me.TextBoxLineTimeSpan1.Text = "0"
        Me.TextBoxLineTimeSpan1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTimeSpan1.Visible = False
        '
        'TextBoxHanrei1
        '
        Me.TextBoxHanrei1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxHanrei1.BackColor = System.Drawing.Color.White
        Me.TextBoxHanrei1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxHanrei1.Location = New System.Drawing.Point(815, 401)
        Me.TextBoxHanrei1.Multiline = True
        Me.TextBoxHanrei1.Name = "TextBoxHanrei1"
        Me.TextBoxHanrei1.ReadOnly = True
        Me.TextBoxHanrei1.Size = New System.Drawing.Size(57, 70)
        Me.TextBoxHanrei1.TabIndex = 77
        Me.TextBoxHanrei1.Text = "Rev" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Long Acc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lat Acc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TH" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ST"
        Me.TextBoxHanrei1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBoxST
        '
        Me.PictureBoxST.BackColor = System.Drawing.Color.Black
        Me.PictureBoxST.Image = CType(resources.GetObject("PictureBoxST.Image"), System.Drawing.Image)
        Me.PictureBoxST.Location = New System.Drawing.Point(1, 317)
        Me.PictureBoxST.Name = "PictureBoxST"
        Me.PictureBoxST.Size = New System.Drawing.Size(11, 12)
        Me.PictureBoxST.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxST.TabIndex = 76
        Me.PictureBoxST.TabStop = False
        Me.PictureBoxST.Visible = False
        '
        'PictureBoxTH
        '
        Me.PictureBoxTH.BackColor = System.Drawing.Color.Black
        Me.PictureBoxTH.Image = CType(resources.GetObject("PictureBoxTH.Image"), System.Drawing.Image)
        Me.PictureBoxTH.Location = New System.Drawing.Point(1, 284)
        Me.PictureBoxTH.Name = "PictureBoxTH"
        Me.PictureBoxTH.Size = New System.Drawing.Size(11, 13)
        Me.PictureBoxTH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxTH.TabIndex = 75
        Me.PictureBoxTH.TabStop = False
        Me.PictureBoxTH.Visible = False
        '
        'PictureBoxLat
        '
        Me.PictureBoxLat.BackColor = System.Drawing.Color.Black
        Me.PictureBoxLat.Image = CType(resources.GetObject("PictureBoxLat.Image"), System.Drawing.Image)
        Me.PictureBoxLat.Location = New System.Drawing.Point(0, 212)
        Me.PictureBoxLat.Name = "PictureBoxLat"
        Me.PictureBoxLat.Size = New System.Drawing.Size(13, 52)
        Me.PictureBoxLat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxLat.TabIndex = 74
        Me.PictureBoxLat.TabStop = False
        Me.PictureBoxLat.Visible = False
        '
        'PictureBoxLong
        '
        Me.PictureBoxLong.BackColor = System.Drawing.Color.Black
        Me.PictureBoxLong.Image = CType(resources.GetObject("PictureBoxLong.Image"), System.Drawing.Image)
        Me.PictureBoxLong.Location = New System.Drawing.Point(0, 131)
        Me.PictureBoxLong.Name = "PictureBoxLong"
        Me.PictureBoxLong.Size = New System.Drawing.Size(13, 61)
        Me.PictureBoxLong.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxLong.TabIndex = 73
        Me.PictureBoxLong.TabStop = False
        Me.PictureBoxLong.Visible = False
        '
        'PictureBoxRpm
        '
        Me.PictureBoxRpm.BackColor = System.Drawing.Color.Black
        Me.PictureBoxRpm.Image = CType(resources.GetObject("PictureBoxRpm.Image"), System.Drawing.Image)
        Me.PictureBoxRpm.Location = New System.Drawing.Point(0, 60)
        Me.PictureBoxRpm.Name = "PictureBoxRpm"
        Me.PictureBoxRpm.Size = New System.Drawing.Size(13, 51)
        Me.PictureBoxRpm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxRpm.TabIndex = 72
        Me.PictureBoxRpm.TabStop = False
        Me.PictureBoxRpm.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.TextBoxTHPer)
        Me.GroupBox5.Location = New System.Drawing.Point(809, 158)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(63, 60)
        Me.GroupBox5.TabIndex = 61
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "TH"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 12)
        Me.Label23.TabIndex = 57
        Me.Label23.Text = "Full T(%)"
        '
        'TextBoxTHPer
        '
        Me.TextBoxTHPer.Location = New System.Drawing.Point(10, 30)
        Me.TextBoxTHPer.Name = "TextBoxTHPer"
        Me.TextBoxTHPer.ReadOnly = True
        Me.TextBoxTHPer.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxTHPer.TabIndex = 56
        Me.TextBoxTHPer.Text = "0"
        Me.TextBoxTHPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.TextBoxRpmAve)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.TextBoxRpmMax)
        Me.GroupBox4.Controls.Add(Me.TextBoxRpmMin)
        Me.GroupBox4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(809, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(63, 146)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Rev."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 12)
        Me.Label18.TabIndex = 60
        Me.Label18.Text = "Ave"
        '
        'TextBoxRpmAve
        '
        Me.TextBoxRpmAve.Location = New System.Drawing.Point(10, 108)
        Me.TextBoxRpmAve.Name = "TextBoxRpmAve"
        Me.TextBoxRpmAve.ReadOnly = True
        Me.TextBoxRpmAve.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxRpmAve.TabIndex = 59
        Me.TextBoxRpmAve.Text = "0"
        Me.TextBoxRpmAve.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 12)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "Min"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 15)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(26, 12)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "Max"
        '
        'TextBoxRpmMax
        '
        Me.TextBoxRpmMax.Location = New System.Drawing.Point(10, 30)
        Me.TextBoxRpmMax.Name = "TextBoxRpmMax"
        Me.TextBoxRpmMax.ReadOnly = True
        Me.TextBoxRpmMax.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxRpmMax.TabIndex = 56
        Me.TextBoxRpmMax.Text = "0"
        Me.TextBoxRpmMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxRpmMin
        '
        Me.TextBoxRpmMin.Location = New System.Drawing.Point(10, 69)
        Me.TextBoxRpmMin.Name = "TextBoxRpmMin"
        Me.TextBoxRpmMin.ReadOnly = True
        Me.TextBoxRpmMin.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxRpmMin.TabIndex = 55
        Me.TextBoxRpmMin.Text = "0"
        Me.TextBoxRpmMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Legend27.Enabled = False
        Legend27.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend27)
        Me.Chart1.Location = New System.Drawing.Point(6, 6)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(797, 459)
        Me.Chart1.TabIndex = 47
        Me.Chart1.Text = "Chart1"
        '
        'TabPageSub
        '
        Me.TabPageSub.Controls.Add(Me.TextBoxLineCurrentR)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineBattVR)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineTemp2R)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineTemp1R)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineCurrentM)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineBattVM)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineTemp2M)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineTemp1M)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineTime2)
        Me.TabPageSub.Controls.Add(Me.TextBoxLineTimeSpan2)
        Me.TabPageSub.Controls.Add(Me.TextBoxHanrei2)
        Me.TabPageSub.Controls.Add(Me.GroupBox3)
        Me.TabPageSub.Controls.Add(Me.GroupBox2)
        Me.TabPageSub.Controls.Add(Me.GroupBox1)
        Me.TabPageSub.Controls.Add(Me.Chart2)
        Me.TabPageSub.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSub.Name = "TabPageSub"
        Me.TabPageSub.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSub.Size = New System.Drawing.Size(875, 471)
        Me.TabPageSub.TabIndex = 1
        Me.TabPageSub.Text = "Temp Volt"
        Me.TabPageSub.UseVisualStyleBackColor = True
        '
        'TextBoxLineCurrentR
        '
        Me.TextBoxLineCurrentR.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineCurrentR.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineCurrentR.Location = New System.Drawing.Point(761, 172)
        Me.TextBoxLineCurrentR.Name = "TextBoxLineCurrentR"
        Me.TextBoxLineCurrentR.ReadOnly = True
        Me.TextBoxLineCurrentR.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineCurrentR.TabIndex = 88
        Me.TextBoxLineCurrentR.Text = "0"
        Me.TextBoxLineCurrentR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineCurrentR.Visible = False
        '
        'TextBoxLineBattVR
        '
        Me.TextBoxLineBattVR.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineBattVR.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineBattVR.Location = New System.Drawing.Point(761, 133)
        Me.TextBoxLineBattVR.Name = "TextBoxLineBattVR"
        Me.TextBoxLineBattVR.ReadOnly = True
        Me.TextBoxLineBattVR.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineBattVR.TabIndex = 87
        Me.TextBoxLineBattVR.Text = "0"
        Me.TextBoxLineBattVR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineBattVR.Visible = False
        '
        'TextBoxLineTemp2R
        '
        Me.TextBoxLineTemp2R.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineTemp2R.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineTemp2R.Location = New System.Drawing.Point(761, 99)
        Me.TextBoxLineTemp2R.Name = "TextBoxLineTemp2R"
        Me.TextBoxLineTemp2R.ReadOnly = True
        Me.TextBoxLineTemp2R.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTemp2R.TabIndex = 86
        Me.TextBoxLineTemp2R.Text = "0"
        Me.TextBoxLineTemp2R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTemp2R.Visible = False
        '
        'TextBoxLineTemp1R
        '
        Me.TextBoxLineTemp1R.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TextBoxLineTemp1R.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineTemp1R.Location = New System.Drawing.Point(761, 60)
        Me.TextBoxLineTemp1R.Name = "TextBoxLineTemp1R"
        Me.TextBoxLineTemp1R.ReadOnly = True
        Me.TextBoxLineTemp1R.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTemp1R.TabIndex = 85
        Me.TextBoxLineTemp1R.Text = "0"
        Me.TextBoxLineTemp1R.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTemp1R.Visible = False
        '
        'TextBoxLineCurrentM
        '
        Me.TextBoxLineCurrentM.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineCurrentM.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineCurrentM.Location = New System.Drawing.Point(721, 172)
        Me.TextBoxLineCurrentM.Name = "TextBoxLineCurrentM"
        Me.TextBoxLineCurrentM.ReadOnly = True
        Me.TextBoxLineCurrentM.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineCurrentM.TabIndex = 84
        Me.TextBoxLineCurrentM.Text = "0"
        Me.TextBoxLineCurrentM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineCurrentM.Visible = False
        '
        'TextBoxLineBattVM
        '
        Me.TextBoxLineBattVM.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineBattVM.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineBattVM.Location = New System.Drawing.Point(721, 133)
        Me.TextBoxLineBattVM.Name = "TextBoxLineBattVM"
        Me.TextBoxLineBattVM.ReadOnly = True
        Me.TextBoxLineBattVM.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineBattVM.TabIndex = 83
        Me.TextBoxLineBattVM.Text = "0"
        Me.TextBoxLineBattVM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineBattVM.Visible = False
        '
        'TextBoxLineTemp2M
        '
        Me.TextBoxLineTemp2M.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineTemp2M.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineTemp2M.Location = New System.Drawing.Point(721, 99)
        Me.TextBoxLineTemp2M.Name = "TextBoxLineTemp2M"
        Me.TextBoxLineTemp2M.ReadOnly = True
        Me.TextBoxLineTemp2M.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTemp2M.TabIndex = 82
        Me.TextBoxLineTemp2M.Text = "0"
        Me.TextBoxLineTemp2M.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTemp2M.Visible = False
        '
        'TextBoxLineTemp1M
        '
        Me.TextBoxLineTemp1M.BackColor = System.Drawing.Color.Red
        Me.TextBoxLineTemp1M.ForeColor = System.Drawing.Color.White
        Me.TextBoxLineTemp1M.Location = New System.Drawing.Point(721, 60)
        Me.TextBoxLineTemp1M.Name = "TextBoxLineTemp1M"
        Me.TextBoxLineTemp1M.ReadOnly = True
        Me.TextBoxLineTemp1M.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTemp1M.TabIndex = 81
        Me.TextBoxLineTemp1M.Text = "0"
        Me.TextBoxLineTemp1M.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTemp1M.Visible = False
        '
        'TextBoxLineTime2
        '
        Me.TextBoxLineTime2.Location = New System.Drawing.Point(721, 432)
        Me.TextBoxLineTime2.Name = "TextBoxLineTime2"
        Me.TextBoxLineTime2.ReadOnly = True
        Me.TextBoxLineTime2.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTime2.TabIndex = 80
        Me.TextBoxLineTime2.Text = "0"
        Me.TextBoxLineTime2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTime2.Visible = False
        '
        'TextBoxLineTimeSpan2
        '
        Me.TextBoxLineTimeSpan2.Location = New System.Drawing.Point(721, 5)
        Me.TextBoxLineTimeSpan2.Name = "TextBoxLineTimeSpan2"
        Me.TextBoxLineTimeSpan2.ReadOnly = True
        Me.TextBoxLineTimeSpan2.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxLineTimeSpan2.TabIndex = 79
        Me.TextBoxLineTimeSpan2.Text = "0"
        Me.TextBoxLineTimeSpan2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxLineTimeSpan2.Visible = False
        '
        'TextBoxHanrei2
        '
        Me.TextBoxHanrei2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxHanrei2.BackColor = System.Drawing.Color.White
        Me.TextBoxHanrei2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxHanrei2.Location = New System.Drawing.Point(820, 409)
        Me.TextBoxHanrei2.Multiline = True
        Me.TextBoxHanrei2.Name = "TextBoxHanrei2"
        Me.TextBoxHanrei2.ReadOnly = True
        Me.TextBoxHanrei2.Size = New System.Drawing.Size(54, 62)
        Me.TextBoxHanrei2.TabIndex = 78
        Me.TextBoxHanrei2.Text = "Temp 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Temp 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Batt V" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Current A"
        Me.TextBoxHanrei2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.TextBoxMAH)
        Me.GroupBox3.Location = New System.Drawing.Point(809, 225)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(60, 58)
        Me.GroupBox3.TabIndex = 63
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Q (mAh)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 12)
        Me.Label15.TabIndex = 62
        '
        'TextBoxMAH
        '
        Me.TextBoxMAH.Location = New System.Drawing.Point(10, 30)
        Me.TextBoxMAH.Name = "TextBoxMAH"
        Me.TextBoxMAH.ReadOnly = True
        Me.TextBoxMAH.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxMAH.TabIndex = 61
        Me.TextBoxMAH.Text = "0"
        Me.TextBoxMAH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TextBoxCurAve)
        Me.GroupBox2.Location = New System.Drawing.Point(809, 158)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(63, 61)
        Me.GroupBox2.TabIndex = 60
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cur. (A)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 12)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "Ave"
        '
        'TextBoxCurAve
        '
        Me.TextBoxCurAve.Location = New System.Drawing.Point(10, 32)
        Me.TextBoxCurAve.Name = "TextBoxCurAve"
        Me.TextBoxCurAve.ReadOnly = True
        Me.TextBoxCurAve.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxCurAve.TabIndex = 61
        Me.TextBoxCurAve.Text = "0"
        Me.TextBoxCurAve.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBoxVoltAve)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBoxVoltS)
        Me.GroupBox1.Controls.Add(Me.TextBoxVoltE)
        Me.GroupBox1.Location = New System.Drawing.Point(809, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(63, 146)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bat. (V)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 12)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Ave"
        '
        'TextBoxVoltAve
        '
        Me.TextBoxVoltAve.Location = New System.Drawing.Point(10, 108)
        Me.TextBoxVoltAve.Name = "TextBoxVoltAve"
        Me.TextBoxVoltAve.ReadOnly = True
        Me.TextBoxVoltAve.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxVoltAve.TabIndex = 59
        Me.TextBoxVoltAve.Text = "0"
        Me.TextBoxVoltAve.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 12)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Last"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "First"
        '
        'TextBoxVoltS
        '
        Me.TextBoxVoltS.Location = New System.Drawing.Point(10, 30)
        Me.TextBoxVoltS.Name = "TextBoxVoltS"
        Me.TextBoxVoltS.ReadOnly = True
        Me.TextBoxVoltS.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxVoltS.TabIndex = 56
        Me.TextBoxVoltS.Text = "0"
        Me.TextBoxVoltS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxVoltE
        '
        Me.TextBoxVoltE.Location = New System.Drawing.Point(10, 69)
        Me.TextBoxVoltE.Name = "TextBoxVoltE"
        Me.TextBoxVoltE.ReadOnly = True
        Me.TextBoxVoltE.Size = New System.Drawing.Size(40, 19)
        Me.TextBoxVoltE.TabIndex = 55
        Me.TextBoxVoltE.Text = "0"
        Me.TextBoxVoltE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chart2
        '
        Me.Chart2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea28.Name = "ChartArea1"
        Me.Chart2.ChartAreas.Add(ChartArea28)
        Legend28.Enabled = False
        Legend28.Name = "Legend1"
        Me.Chart2.Legends.Add(Legend28)
        Me.Chart2.Location = New System.Drawing.Point(6, 6)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.Size = New System.Drawing.Size(795, 459)
        Me.Chart2.TabIndex = 48
        Me.Chart2.Text = "Chart2"
        '
        'TabPageInfo
        '
        Me.TabPageInfo.Controls.Add(Me.TabControlDataGrid)
        Me.TabPageInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInfo.Name = "TabPageInfo"
        Me.TabPageInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInfo.Size = New System.Drawing.Size(875, 471)
        Me.TabPageInfo.TabIndex = 3
        Me.TabPageInfo.Text = "Info"
        Me.TabPageInfo.UseVisualStyleBackColor = True
        '
        'TabControlDataGrid
        '
        Me.TabControlDataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlDataGrid.Controls.Add(Me.TabPageDataGridMain)
        Me.TabControlDataGrid.Controls.Add(Me.TabPageDataGridRef)
        Me.TabControlDataGrid.Location = New System.Drawing.Point(6, 6)
        Me.TabControlDataGrid.Name = "TabControlDataGrid"
        Me.TabControlDataGrid.SelectedIndex = 0
        Me.TabControlDataGrid.Size = New System.Drawing.Size(863, 462)
        Me.TabControlDataGrid.TabIndex = 71
        '
        'TabPageDataGridMain
        '
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainAveLap)
        Me.TabPageDataGridMain.Controls.Add(Me.Label50)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxRecTimeMain)
        Me.TabPageDataGridMain.Controls.Add(Me.Label48)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainSimBestLap)
        Me.TabPageDataGridMain.Controls.Add(Me.Label40)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainBestSector5)
        Me.TabPageDataGridMain.Controls.Add(Me.Label39)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainBestSector4)
        Me.TabPageDataGridMain.Controls.Add(Me.Label38)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainBestSector3)
        Me.TabPageDataGridMain.Controls.Add(Me.Label37)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainBestSector2)
        Me.TabPageDataGridMain.Controls.Add(Me.Label36)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainBestSector1)
        Me.TabPageDataGridMain.Controls.Add(Me.Label35)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxMainBestLap)
        Me.TabPageDataGridMain.Controls.Add(Me.Label34)
        Me.TabPageDataGridMain.Controls.Add(Me.DataGridViewMain)
        Me.TabPageDataGridMain.Controls.Add(Me.Label28)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxLoggerSerialMain)
        Me.TabPageDataGridMain.Controls.Add(Me.Label8)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxFileDateTimeMain)
        Me.TabPageDataGridMain.Controls.Add(Me.Label4)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxHeaderDateTimeMain)
        Me.TabPageDataGridMain.Controls.Add(Me.Label3)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxDataFormatIDMain)
        Me.TabPageDataGridMain.Controls.Add(Me.Label13)
        Me.TabPageDataGridMain.Controls.Add(Me.TextBoxFirmwareIDMain)
        Me.TabPageDataGridMain.Controls.Add(Me.Label14)
        Me.TabPageDataGridMain.Controls.Add(Me.ButtonLapTimeEdit)
        Me.TabPageDataGridMain.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDataGridMain.Name = "TabPageDataGridMain"
        Me.TabPageDataGridMain.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDataGridMain.Size = New System.Drawing.Size(855, 436)
        Me.TabPageDataGridMain.TabIndex = 0
        Me.TabPageDataGridMain.Text = "Main"
        Me.TabPageDataGridMain.UseVisualStyleBackColor = True
        '
        'TextBoxMainAveLap
        '
        Me.TextBoxMainAveLap.Location = New System.Drawing.Point(53, 18)
        Me.TextBoxMainAveLap.Name = "TextBoxMainAveLap"
        Me.TextBoxMainAveLap.ReadOnly = True
        Me.TextBoxMainAveLap.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainAveLap.TabIndex = 97
        Me.TextBoxMainAveLap.TabStop = False
        Me.TextBoxMainAveLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(56, 3)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(47, 12)
        Me.Label50.TabIndex = 98
        Me.Label50.Text = "Ave Lap"
        '
        'TextBoxRecTimeMain
        '
        Me.TextBoxRecTimeMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRecTimeMain.Location = New System.Drawing.Point(506, 411)
        Me.TextBoxRecTimeMain.Name = "TextBoxRecTimeMain"
        Me.TextBoxRecTimeMain.ReadOnly = True
        Me.TextBoxRecTimeMain.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxRecTimeMain.TabIndex = 95
        Me.TextBoxRecTimeMain.TabStop = False
        Me.TextBoxRecTimeMain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(509, 396)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(54, 12)
        Me.Label48.TabIndex = 96
        Me.Label48.Text = "Rec Time"
        '
        'TextBoxMainSimBestLap
        '
        Me.TextBoxMainSimBestLap.Location = New System.Drawing.Point(473, 18)
        Me.TextBoxMainSimBestLap.Name = "TextBoxMainSimBestLap"
        Me.TextBoxMainSimBestLap.ReadOnly = True
        Me.TextBoxMainSimBestLap.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainSimBestLap.TabIndex = 93
        Me.TextBoxMainSimBestLap.TabStop = False
        Me.TextBoxMainSimBestLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(476, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(54, 12)
        Me.Label40.TabIndex = 94
        Me.Label40.Text = "Sim. Best"
        '
        'TextBoxMainBestSector5
        '
        Me.TextBoxMainBestSector5.Location = New System.Drawing.Point(413, 18)
        Me.TextBoxMainBestSector5.Name = "TextBoxMainBestSector5"
        Me.TextBoxMainBestSector5.ReadOnly = True
        Me.TextBoxMainBestSector5.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainBestSector5.TabIndex = 91
        Me.TextBoxMainBestSector5.TabStop = False
        Me.TextBoxMainBestSector5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(416, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(36, 12)
        Me.Label39.TabIndex = 92
        Me.Label39.Text = "Sect.5"
        '
        'TextBoxMainBestSector4
        '
        Me.TextBoxMainBestSector4.Location = New System.Drawing.Point(353, 18)
        Me.TextBoxMainBestSector4.Name = "TextBoxMainBestSector4"
        Me.TextBoxMainBestSector4.ReadOnly = True
        Me.TextBoxMainBestSector4.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainBestSector4.TabIndex = 89
        Me.TextBoxMainBestSector4.TabStop = False
        Me.TextBoxMainBestSector4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(356, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(36, 12)
        Me.Label38.TabIndex = 90
        Me.Label38.Text = "Sect.4"
        '
        'TextBoxMainBestSector3
        '
        Me.TextBoxMainBestSector3.Location = New System.Drawing.Point(293, 18)
        Me.TextBoxMainBestSector3.Name = "TextBoxMainBestSector3"
        Me.TextBoxMainBestSector3.ReadOnly = True
        Me.TextBoxMainBestSector3.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainBestSector3.TabIndex = 87
        Me.TextBoxMainBestSector3.TabStop = False
        Me.TextBoxMainBestSector3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(296, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(36, 12)
        Me.Label37.TabIndex = 88
        Me.Label37.Text = "Sect.3"
        '
        'TextBoxMainBestSector2
        '
        Me.TextBoxMainBestSector2.Location = New System.Drawing.Point(233, 18)
        Me.TextBoxMainBestSector2.Name = "TextBoxMainBestSector2"
        Me.TextBoxMainBestSector2.ReadOnly = True
        Me.TextBoxMainBestSector2.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainBestSector2.TabIndex = 85
        Me.TextBoxMainBestSector2.TabStop = False
        Me.TextBoxMainBestSector2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(236, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(36, 12)
        Me.Label36.TabIndex = 86
        Me.Label36.Text = "Sect.2"
        '
        'TextBoxMainBestSector1
        '
        Me.TextBoxMainBestSector1.Location = New System.Drawing.Point(173, 18)
        Me.TextBoxMainBestSector1.Name = "TextBoxMainBestSector1"
        Me.TextBoxMainBestSector1.ReadOnly = True
        Me.TextBoxMainBestSector1.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainBestSector1.TabIndex = 83
        Me.TextBoxMainBestSector1.TabStop = False
        Me.TextBoxMainBestSector1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(176, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(36, 12)
        Me.Label35.TabIndex = 84
        Me.Label35.Text = "Sect.1"
        '
        'TextBoxMainBestLap
        '
        Me.TextBoxMainBestLap.Location = New System.Drawing.Point(113, 18)
        Me.TextBoxMainBestLap.Name = "TextBoxMainBestLap"
        Me.TextBoxMainBestLap.ReadOnly = True
        Me.TextBoxMainBestLap.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxMainBestLap.TabIndex = 81
        Me.TextBoxMainBestLap.TabStop = False
        Me.TextBoxMainBestLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(116, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(51, 12)
        Me.Label34.TabIndex = 82
        Me.Label34.Text = "Best Lap"
        '
        'DataGridViewMain
        '
        Me.DataGridViewMain.AllowUserToAddRows = False
        Me.DataGridViewMain.AllowUserToDeleteRows = False
        Me.DataGridViewMain.AllowUserToResizeColumns = False
        Me.DataGridViewMain.AllowUserToResizeRows = False
        Me.DataGridViewMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewMain.Location = New System.Drawing.Point(6, 43)
        Me.DataGridViewMain.Name = "DataGridViewMain"
        Me.DataGridViewMain.ReadOnly = True
        Me.DataGridViewMain.RowHeadersVisible = False
        Me.DataGridViewMain.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewMain.RowTemplate.Height = 21
        Me.DataGridViewMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewMain.Size = New System.Drawing.Size(843, 350)
        Me.DataGridViewMain.TabIndex = 80
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Red
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(5, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 19)
        Me.Label28.TabIndex = 79
        Me.Label28.Text = "Main"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxLoggerSerialMain
        '
        Me.TextBoxLoggerSerialMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLoggerSerialMain.Location = New System.Drawing.Point(7, 411)
        Me.TextBoxLoggerSerialMain.Name = "TextBoxLoggerSerialMain"
        Me.TextBoxLoggerSerialMain.ReadOnly = True
        Me.TextBoxLoggerSerialMain.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxLoggerSerialMain.TabIndex = 77
        Me.TextBoxLoggerSerialMain.TabStop = False
        Me.TextBoxLoggerSerialMain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 396)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 12)
        Me.Label8.TabIndex = 78
        Me.Label8.Text = "Logger Serial"
        '
        'TextBoxFileDateTimeMain
        '
        Me.TextBoxFileDateTimeMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFileDateTimeMain.Location = New System.Drawing.Point(378, 411)
        Me.TextBoxFileDateTimeMain.Name = "TextBoxFileDateTimeMain"
        Me.TextBoxFileDateTimeMain.ReadOnly = True
        Me.TextBoxFileDateTimeMain.Size = New System.Drawing.Size(122, 19)
        Me.TextBoxFileDateTimeMain.TabIndex = 75
        Me.TextBoxFileDateTimeMain.TabStop = False
        Me.TextBoxFileDateTimeMain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(387, 396)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 12)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "File Date Time"
        '
        'TextBoxHeaderDateTimeMain
        '
        Me.TextBoxHeaderDateTimeMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxHeaderDateTimeMain.Location = New System.Drawing.Point(250, 411)
        Me.TextBoxHeaderDateTimeMain.Name = "TextBoxHeaderDateTimeMain"
        Me.TextBoxHeaderDateTimeMain.ReadOnly = True
        Me.TextBoxHeaderDateTimeMain.Size = New System.Drawing.Size(122, 19)
        Me.TextBoxHeaderDateTimeMain.TabIndex = 73
        Me.TextBoxHeaderDateTimeMain.TabStop = False
        Me.TextBoxHeaderDateTimeMain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(259, 396)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 12)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Header Date Time"
        '
        'TextBoxDataFormatIDMain
        '
        Me.TextBoxDataFormatIDMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxDataFormatIDMain.Location = New System.Drawing.Point(88, 411)
        Me.TextBoxDataFormatIDMain.Name = "TextBoxDataFormatIDMain"
        Me.TextBoxDataFormatIDMain.ReadOnly = True
        Me.TextBoxDataFormatIDMain.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxDataFormatIDMain.TabIndex = 69
        Me.TextBoxDataFormatIDMain.TabStop = False
        Me.TextBoxDataFormatIDMain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(91, 396)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 12)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "Data Fomat ID"
        '
        'TextBoxFirmwareIDMain
        '
        Me.TextBoxFirmwareIDMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFirmwareIDMain.Location = New System.Drawing.Point(169, 411)
        Me.TextBoxFirmwareIDMain.Name = "TextBoxFirmwareIDMain"
        Me.TextBoxFirmwareIDMain.ReadOnly = True
        Me.TextBoxFirmwareIDMain.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxFirmwareIDMain.TabIndex = 71
        Me.TextBoxFirmwareIDMain.TabStop = False
        Me.TextBoxFirmwareIDMain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(178, 396)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 12)
        Me.Label14.TabIndex = 72
        Me.Label14.Text = "Firmware ID"
        '
        'ButtonLapTimeEdit
        '
        Me.ButtonLapTimeEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonLapTimeEdit.Location = New System.Drawing.Point(728, 13)
        Me.ButtonLapTimeEdit.Name = "ButtonLapTimeEdit"
        Me.ButtonLapTimeEdit.Size = New System.Drawing.Size(111, 23)
        Me.ButtonLapTimeEdit.TabIndex = 48
        Me.ButtonLapTimeEdit.Text = "Lap Time Edit"
        Me.ButtonLapTimeEdit.UseVisualStyleBackColor = True
        '
        'TabPageDataGridRef
        '
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefAveLap)
        Me.TabPageDataGridRef.Controls.Add(Me.Label51)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRecTimeRef)
        Me.TabPageDataGridRef.Controls.Add(Me.Label49)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefSimBestLap)
        Me.TabPageDataGridRef.Controls.Add(Me.Label41)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefBestSector5)
        Me.TabPageDataGridRef.Controls.Add(Me.Label42)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefBestSector4)
        Me.TabPageDataGridRef.Controls.Add(Me.Label43)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefBestSector3)
        Me.TabPageDataGridRef.Controls.Add(Me.Label44)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefBestSector2)
        Me.TabPageDataGridRef.Controls.Add(Me.Label45)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefBestSector1)
        Me.TabPageDataGridRef.Controls.Add(Me.Label46)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxRefBestLap)
        Me.TabPageDataGridRef.Controls.Add(Me.Label47)
        Me.TabPageDataGridRef.Controls.Add(Me.DataGridViewRef)
        Me.TabPageDataGridRef.Controls.Add(Me.Label29)
        Me.TabPageDataGridRef.Controls.Add(Me.Label30)
        Me.TabPageDataGridRef.Controls.Add(Me.Label31)
        Me.TabPageDataGridRef.Controls.Add(Me.Label32)
        Me.TabPageDataGridRef.Controls.Add(Me.Label33)
        Me.TabPageDataGridRef.Controls.Add(Me.Label27)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxLoggerSerialRef)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxFileDateTimeRef)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxHeaderDateTimeRef)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxDataFormatIDRef)
        Me.TabPageDataGridRef.Controls.Add(Me.TextBoxFirmwareIDRef)
        Me.TabPageDataGridRef.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDataGridRef.Name = "TabPageDataGridRef"
        Me.TabPageDataGridRef.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDataGridRef.Size = New System.Drawing.Size(855, 436)
        Me.TabPageDataGridRef.TabIndex = 1
        Me.TabPageDataGridRef.Text = "Ref"
        Me.TabPageDataGridRef.UseVisualStyleBackColor = True
        '
        'TextBoxRefAveLap
        '
        Me.TextBoxRefAveLap.Location = New System.Drawing.Point(53, 18)
        Me.TextBoxRefAveLap.Name = "TextBoxRefAveLap"
        Me.TextBoxRefAveLap.ReadOnly = True
        Me.TextBoxRefAveLap.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefAveLap.TabIndex = 111
        Me.TextBoxRefAveLap.TabStop = False
        Me.TextBoxRefAveLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(56, 3)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(47, 12)
        Me.Label51.TabIndex = 112
        Me.Label51.Text = "Ave Lap"
        '
        'TextBoxRecTimeRef
        '
        Me.TextBoxRecTimeRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRecTimeRef.Location = New System.Drawing.Point(506, 411)
        Me.TextBoxRecTimeRef.Name = "TextBoxRecTimeRef"
        Me.TextBoxRecTimeRef.ReadOnly = True
        Me.TextBoxRecTimeRef.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxRecTimeRef.TabIndex = 109
        Me.TextBoxRecTimeRef.TabStop = False
        Me.TextBoxRecTimeRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(509, 396)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(54, 12)
        Me.Label49.TabIndex = 110
        Me.Label49.Text = "Rec Time"
        '
        'TextBoxRefSimBestLap
        '
        Me.TextBoxRefSimBestLap.Location = New System.Drawing.Point(473, 18)
        Me.TextBoxRefSimBestLap.Name = "TextBoxRefSimBestLap"
        Me.TextBoxRefSimBestLap.ReadOnly = True
        Me.TextBoxRefSimBestLap.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefSimBestLap.TabIndex = 107
        Me.TextBoxRefSimBestLap.TabStop = False
        Me.TextBoxRefSimBestLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(476, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(54, 12)
        Me.Label41.TabIndex = 108
        Me.Label41.Text = "Sim. Best"
        '
        'TextBoxRefBestSector5
        '
        Me.TextBoxRefBestSector5.Location = New System.Drawing.Point(413, 18)
        Me.TextBoxRefBestSector5.Name = "TextBoxRefBestSector5"
        Me.TextBoxRefBestSector5.ReadOnly = True
        Me.TextBoxRefBestSector5.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefBestSector5.TabIndex = 105
        Me.TextBoxRefBestSector5.TabStop = False
        Me.TextBoxRefBestSector5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(416, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(36, 12)
        Me.Label42.TabIndex = 106
        Me.Label42.Text = "Sect.5"
        '
        'TextBoxRefBestSector4
        '
        Me.TextBoxRefBestSector4.Location = New System.Drawing.Point(353, 18)
        Me.TextBoxRefBestSector4.Name = "TextBoxRefBestSector4"
        Me.TextBoxRefBestSector4.ReadOnly = True
        Me.TextBoxRefBestSector4.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefBestSector4.TabIndex = 103
        Me.TextBoxRefBestSector4.TabStop = False
        Me.TextBoxRefBestSector4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(356, 3)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(36, 12)
        Me.Label43.TabIndex = 104
        Me.Label43.Text = "Sect.4"
        '
        'TextBoxRefBestSector3
        '
        Me.TextBoxRefBestSector3.Location = New System.Drawing.Point(293, 18)
        Me.TextBoxRefBestSector3.Name = "TextBoxRefBestSector3"
        Me.TextBoxRefBestSector3.ReadOnly = True
        Me.TextBoxRefBestSector3.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefBestSector3.TabIndex = 101
        Me.TextBoxRefBestSector3.TabStop = False
        Me.TextBoxRefBestSector3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(296, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(36, 12)
        Me.Label44.TabIndex = 102
        Me.Label44.Text = "Sect.3"
        '
        'TextBoxRefBestSector2
        '
        Me.TextBoxRefBestSector2.Location = New System.Drawing.Point(233, 18)
        Me.TextBoxRefBestSector2.Name = "TextBoxRefBestSector2"
        Me.TextBoxRefBestSector2.ReadOnly = True
        Me.TextBoxRefBestSector2.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefBestSector2.TabIndex = 99
        Me.TextBoxRefBestSector2.TabStop = False
        Me.TextBoxRefBestSector2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(236, 3)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(36, 12)
        Me.Label45.TabIndex = 100
        Me.Label45.Text = "Sect.2"
        '
        'TextBoxRefBestSector1
        '
        Me.TextBoxRefBestSector1.Location = New System.Drawing.Point(173, 18)
        Me.TextBoxRefBestSector1.Name = "TextBoxRefBestSector1"
        Me.TextBoxRefBestSector1.ReadOnly = True
        Me.TextBoxRefBestSector1.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefBestSector1.TabIndex = 97
        Me.TextBoxRefBestSector1.TabStop = False
        Me.TextBoxRefBestSector1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(176, 3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(36, 12)
        Me.Label46.TabIndex = 98
        Me.Label46.Text = "Sect.1"
        '
        'TextBoxRefBestLap
        '
        Me.TextBoxRefBestLap.Location = New System.Drawing.Point(113, 18)
        Me.TextBoxRefBestLap.Name = "TextBoxRefBestLap"
        Me.TextBoxRefBestLap.ReadOnly = True
        Me.TextBoxRefBestLap.Size = New System.Drawing.Size(54, 19)
        Me.TextBoxRefBestLap.TabIndex = 95
        Me.TextBoxRefBestLap.TabStop = False
        Me.TextBoxRefBestLap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(116, 3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(51, 12)
        Me.Label47.TabIndex = 96
        Me.Label47.Text = "Best Lap"
        '
        'DataGridViewRef
        '
        Me.DataGridViewRef.AllowUserToAddRows = False
        Me.DataGridViewRef.AllowUserToDeleteRows = False
        Me.DataGridViewRef.AllowUserToResizeColumns = False
        Me.DataGridViewRef.AllowUserToResizeRows = False
        Me.DataGridViewRef.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewRef.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewRef.Location = New System.Drawing.Point(6, 43)
        Me.DataGridViewRef.Name = "DataGridViewRef"
        Me.DataGridViewRef.ReadOnly = True
        Me.DataGridViewRef.RowHeadersVisible = False
        Me.DataGridViewRef.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewRef.RowTemplate.Height = 21
        Me.DataGridViewRef.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewRef.Size = New System.Drawing.Size(843, 350)
        Me.DataGridViewRef.TabIndex = 84
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 396)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 12)
        Me.Label29.TabIndex = 83
        Me.Label29.Text = "Logger Serial"
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(387, 396)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(81, 12)
        Me.Label30.TabIndex = 82
        Me.Label30.Text = "File Date Time"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(259, 396)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(98, 12)
        Me.Label31.TabIndex = 81
        Me.Label31.Text = "Header Date Time"
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(91, 396)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 12)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "Data Fomat ID"
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(178, 396)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(67, 12)
        Me.Label33.TabIndex = 80
        Me.Label33.Text = "Firmware ID"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(5, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 19)
        Me.Label27.TabIndex = 75
        Me.Label27.Text = "Ref"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBoxLoggerSerialRef
        '
        Me.TextBoxLoggerSerialRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLoggerSerialRef.Location = New System.Drawing.Point(7, 411)
        Me.TextBoxLoggerSerialRef.Name = "TextBoxLoggerSerialRef"
        Me.TextBoxLoggerSerialRef.ReadOnly = True
        Me.TextBoxLoggerSerialRef.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxLoggerSerialRef.TabIndex = 74
        Me.TextBoxLoggerSerialRef.TabStop = False
        Me.TextBoxLoggerSerialRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxFileDateTimeRef
        '
        Me.TextBoxFileDateTimeRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFileDateTimeRef.Location = New System.Drawing.Point(378, 411)
        Me.TextBoxFileDateTimeRef.Name = "TextBoxFileDateTimeRef"
        Me.TextBoxFileDateTimeRef.ReadOnly = True
        Me.TextBoxFileDateTimeRef.Size = New System.Drawing.Size(122, 19)
        Me.TextBoxFileDateTimeRef.TabIndex = 73
        Me.TextBoxFileDateTimeRef.TabStop = False
        Me.TextBoxFileDateTimeRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxHeaderDateTimeRef
        '
        Me.TextBoxHeaderDateTimeRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxHeaderDateTimeRef.Location = New System.Drawing.Point(250, 411)
        Me.TextBoxHeaderDateTimeRef.Name = "TextBoxHeaderDateTimeRef"
        Me.TextBoxHeaderDateTimeRef.ReadOnly = True
        Me.TextBoxHeaderDateTimeRef.Size = New System.Drawing.Size(122, 19)
        Me.TextBoxHeaderDateTimeRef.TabIndex = 72
        Me.TextBoxHeaderDateTimeRef.TabStop = False
        Me.TextBoxHeaderDateTimeRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxDataFormatIDRef
        '
        Me.TextBoxDataFormatIDRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxDataFormatIDRef.Location = New System.Drawing.Point(88, 411)
        Me.TextBoxDataFormatIDRef.Name = "TextBoxDataFormatIDRef"
        Me.TextBoxDataFormatIDRef.ReadOnly = True
        Me.TextBoxDataFormatIDRef.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxDataFormatIDRef.TabIndex = 70
        Me.TextBoxDataFormatIDRef.TabStop = False
        Me.TextBoxDataFormatIDRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxFirmwareIDRef
        '
        Me.TextBoxFirmwareIDRef.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxFirmwareIDRef.Location = New System.Drawing.Point(169, 411)
        Me.TextBoxFirmwareIDRef.Name = "TextBoxFirmwareIDRef"
        Me.TextBoxFirmwareIDRef.ReadOnly = True
        Me.TextBoxFirmwareIDRef.Size = New System.Drawing.Size(75, 19)
        Me.TextBoxFirmwareIDRef.TabIndex = 71
        Me.TextBoxFirmwareIDRef.TabStop = False
        Me.TextBoxFirmwareIDRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPageConfig
        '
        Me.TabPageConfig.Controls.Add(Me.Label26)
        Me.TabPageConfig.Controls.Add(Me.Label25)
        Me.TabPageConfig.Controls.Add(Me.Label2)
        Me.TabPageConfig.Controls.Add(Me.ComboBoxGMaxLat)
        Me.TabPageConfig.Controls.Add(Me.Label22)
        Me.TabPageConfig.Controls.Add(Me.TextBoxLapTimeMin)
        Me.TabPageConfig.Controls.Add(Me.Label21)
        Me.TabPageConfig.Controls.Add(Me.TextBoxRpmRangeMin)
        Me.TabPageConfig.Controls.Add(Me.Label17)
        Me.TabPageConfig.Controls.Add(Me.ComboBoxTempRange)
        Me.TabPageConfig.Controls.Add(Me.Label16)
        Me.TabPageConfig.Controls.Add(Me.ComboBoxCurrentRange)
        Me.TabPageConfig.Controls.Add(Me.CheckBoxRecV)
        Me.TabPageConfig.Controls.Add(Me.CheckBoxRpmFilter)
        Me.TabPageConfig.Controls.Add(Me.Label7)
        Me.TabPageConfig.Controls.Add(Me.ComboBoxBattRange)
        Me.TabPageConfig.Controls.Add(Me.Label6)
        Me.TabPageConfig.Controls.Add(Me.ComboBoxGMaxLong)
        Me.TabPageConfig.Controls.Add(Me.Label5)
        Me.TabPageConfig.Controls.Add(Me.TextBoxRpmRange)
        Me.TabPageConfig.Controls.Add(Me.CheckBoxAccVect)
        Me.TabPageConfig.Controls.Add(Me.CheckBoxGFilter)
        Me.TabPageConfig.Controls.Add(Me.CheckBoxAccZ)
        Me.TabPageConfig.Location = New System.Drawing.Point(4, 22)
        Me.TabPageConfig.Name = "TabPageConfig"
        Me.TabPageConfig.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageConfig.Size = New System.Drawing.Size(875, 471)
        Me.TabPageConfig.TabIndex = 2
        Me.TabPageConfig.Text = "Config"
        Me.TabPageConfig.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(54, 163)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 12)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "x 1000"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(54, 106)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 12)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "x 1000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(106, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "G (lat)"
        '
        'ComboBoxGMaxLat
        '
        Me.ComboBoxGMaxLat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGMaxLat.FormattingEnabled = True
        Me.ComboBoxGMaxLat.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBoxGMaxLat.Location = New System.Drawing.Point(100, 159)
        Me.ComboBoxGMaxLat.Name = "ComboBoxGMaxLat"
        Me.ComboBoxGMaxLat.Size = New System.Drawing.Size(60, 20)
        Me.ComboBoxGMaxLat.TabIndex = 26
        Me.ComboBoxGMaxLat.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(23, 201)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 12)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "Lap Time"
        '
        'TextBoxLapTimeMin
        '
        Me.TextBoxLapTimeMin.Location = New System.Drawing.Point(21, 222)
        Me.TextBoxLapTimeMin.Name = "TextBoxLapTimeMin"
        Me.TextBoxLapTimeMin.Size = New System.Drawing.Size(27, 19)
        Me.TextBoxLapTimeMin.TabIndex = 24
        Me.TextBoxLapTimeMin.TabStop = False
        Me.TextBoxLapTimeMin.Text = "15"
        Me.TextBoxLapTimeMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(23, 139)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 12)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "RPM Min"
        '
        'TextBoxRpmRangeMin
        '
        Me.TextBoxRpmRangeMin.Location = New System.Drawing.Point(21, 160)
        Me.TextBoxRpmRangeMin.Name = "TextBoxRpmRangeMin"
        Me.TextBoxRpmRangeMin.Size = New System.Drawing.Size(27, 19)
        Me.TextBoxRpmRangeMin.TabIndex = 22
        Me.TextBoxRpmRangeMin.TabStop = False
        Me.TextBoxRpmRangeMin.Text = "0"
        Me.TextBoxRpmRangeMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(195, 200)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 12)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Temp Range"
        '
        'ComboBoxTempRange
        '
        Me.ComboBoxTempRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTempRange.FormattingEnabled = True
        Me.ComboBoxTempRange.Items.AddRange(New Object() {"Auto", "60 degC", "80 degC", "100 degC", "120 degC"})
        Me.ComboBoxTempRange.Location = New System.Drawing.Point(196, 221)
        Me.ComboBoxTempRange.Name = "ComboBoxTempRange"
        Me.ComboBoxTempRange.Size = New System.Drawing.Size(95, 20)
        Me.ComboBoxTempRange.TabIndex = 20
        Me.ComboBoxTempRange.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(194, 139)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 12)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Current Range"
        '
        'ComboBoxCurrentRange
        '
        Me.ComboBoxCurrentRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCurrentRange.FormattingEnabled = True
        Me.ComboBoxCurrentRange.Items.AddRange(New Object() {"Auto", "5A", "10A", "15A", "30A", "60A", "120A"})
        Me.ComboBoxCurrentRange.Location = New System.Drawing.Point(195, 160)
        Me.ComboBoxCurrentRange.Name = "ComboBoxCurrentRange"
        Me.ComboBoxCurrentRange.Size = New System.Drawing.Size(95, 20)
        Me.ComboBoxCurrentRange.TabIndex = 18
        Me.ComboBoxCurrentRange.TabStop = False
        '
        'CheckBoxRecV
        '
        Me.CheckBoxRecV.AutoSize = True
        Me.CheckBoxRecV.Location = New System.Drawing.Point(184, 18)
        Me.CheckBoxRecV.Name = "CheckBoxRecV"
        Me.CheckBoxRecV.Size = New System.Drawing.Size(69, 16)
        Me.CheckBoxRecV.TabIndex = 17
        Me.CheckBoxRecV.TabStop = False
        Me.CheckBoxRecV.Text = "Rec Volt"
        Me.CheckBoxRecV.UseVisualStyleBackColor = True
        '
        'CheckBoxRpmFilter
        '
        Me.CheckBoxRpmFilter.AutoSize = True
        Me.CheckBoxRpmFilter.Checked = True
        Me.CheckBoxRpmFilter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxRpmFilter.Location = New System.Drawing.Point(92, 51)
        Me.CheckBoxRpmFilter.Name = "CheckBoxRpmFilter"
        Me.CheckBoxRpmFilter.Size = New System.Drawing.Size(79, 16)
        Me.CheckBoxRpmFilter.TabIndex = 16
        Me.CheckBoxRpmFilter.TabStop = False
        Me.CheckBoxRpmFilter.Text = "RPM Filter"
        Me.CheckBoxRpmFilter.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(193, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Batt Range"
        '
        'ComboBoxBattRange
        '
        Me.ComboBoxBattRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBattRange.FormattingEnabled = True
        Me.ComboBoxBattRange.Items.AddRange(New Object() {"Auto", "1S Lipo", "2S Lipo", "1S LiFe", "2S LiFe"})
        Me.ComboBoxBattRange.Location = New System.Drawing.Point(194, 103)
        Me.ComboBoxBattRange.Name = "ComboBoxBattRange"
        Me.ComboBoxBattRange.Size = New System.Drawing.Size(95, 20)
        Me.ComboBoxBattRange.TabIndex = 14
        Me.ComboBoxBattRange.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(106, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "G (long)"
        '
        'ComboBoxGMaxLong
        '
        Me.ComboBoxGMaxLong.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxGMaxLong.FormattingEnabled = True
        Me.ComboBoxGMaxLong.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBoxGMaxLong.Location = New System.Drawing.Point(100, 103)
        Me.ComboBoxGMaxLong.Name = "ComboBoxGMaxLong"
        Me.ComboBoxGMaxLong.Size = New System.Drawing.Size(60, 20)
        Me.ComboBoxGMaxLong.TabIndex = 12
        Me.ComboBoxGMaxLong.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "RPM Max"
        '
        'TextBoxRpmRange
        '
        Me.TextBoxRpmRange.Location = New System.Drawing.Point(21, 103)
        Me.TextBoxRpmRange.Name = "TextBoxRpmRange"
        Me.TextBoxRpmRange.Size = New System.Drawing.Size(27, 19)
        Me.TextBoxRpmRange.TabIndex = 10
        Me.TextBoxRpmRange.TabStop = False
        Me.TextBoxRpmRange.Text = "20"
        Me.TextBoxRpmRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBoxAccVect
        '
        Me.CheckBoxAccVect.AutoSize = True
        Me.CheckBoxAccVect.Location = New System.Drawing.Point(92, 18)
        Me.CheckBoxAccVect.Name = "CheckBoxAccVect"
        Me.CheckBoxAccVect.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxAccVect.TabIndex = 9
        Me.CheckBoxAccVect.TabStop = False
        Me.CheckBoxAccVect.Text = "Acc Vect"
        Me.CheckBoxAccVect.UseVisualStyleBackColor = True
        '
        'CheckBoxGFilter
        '
        Me.CheckBoxGFilter.AutoSize = True
        Me.CheckBoxGFilter.Checked = True
        Me.CheckBoxGFilter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxGFilter.Location = New System.Drawing.Point(18, 51)
        Me.CheckBoxGFilter.Name = "CheckBoxGFilter"
        Me.CheckBoxGFilter.Size = New System.Drawing.Size(63, 16)
        Me.CheckBoxGFilter.TabIndex = 8
        Me.CheckBoxGFilter.TabStop = False
        Me.CheckBoxGFilter.Text = "G Filter"
        Me.CheckBoxGFilter.UseVisualStyleBackColor = True
        '
        'CheckBoxAccZ
        '
        Me.CheckBoxAccZ.AutoSize = True
        Me.CheckBoxAccZ.Location = New System.Drawing.Point(18, 18)
        Me.CheckBoxAccZ.Name = "CheckBoxAccZ"
        Me.CheckBoxAccZ.Size = New System.Drawing.Size(55, 16)
        Me.CheckBoxAccZ.TabIndex = 7
        Me.CheckBoxAccZ.TabStop = False
        Me.CheckBoxAccZ.Text = "Acc Z"
        Me.CheckBoxAccZ.UseVisualStyleBackColor = True
        '
        'TabPageSummary
        '
        Me.TabPageSummary.Controls.Add(Me.TabControl2)
        Me.TabPageSummary.Controls.Add(Me.ButtonSummaryDataLoad)
        Me.TabPageSummary.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSummary.Name = "TabPageSummary"
        Me.TabPageSummary.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSummary.Size = New System.Drawing.Size(875, 471)
        Me.TabPageSummary.TabIndex = 4
        Me.TabPageSummary.Text = "Summary"
        Me.TabPageSummary.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Location = New System.Drawing.Point(3, 35)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(746, 403)
        Me.TabControl2.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ChartSum1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(738, 377)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Lap Time"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ChartSum1
        '
        Me.ChartSum1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea11.Name = "ChartArea1"
        Me.ChartSum1.ChartAreas.Add(ChartArea11)
        Legend11.Name = "Legend1"
        Me.ChartSum1.Legends.Add(Legend11)
        Me.ChartSum1.Location = New System.Drawing.Point(3, 6)
        Me.ChartSum1.Name = "ChartSum1"
        Series13.ChartArea = "ChartArea1"
        Series13.Legend = "Legend1"
        Series13.Name = "Series1"
        Me.ChartSum1.Series.Add(Series13)
        Me.ChartSum1.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum1.TabIndex = 2
        Me.ChartSum1.Text = "ChartSum1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ChartSum2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(738, 377)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "G Max"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ChartSum2
        '
        Me.ChartSum2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea15.Name = "ChartArea1"
        Me.ChartSum2.ChartAreas.Add(ChartArea15)
        Legend15.Name = "Legend1"
        Me.ChartSum2.Legends.Add(Legend15)
        Me.ChartSum2.Location = New System.Drawing.Point(5, 4)
        Me.ChartSum2.Name = "ChartSum2"
        Me.ChartSum2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.EarthTones
        Series14.ChartArea = "ChartArea1"
        Series14.Legend = "Legend1"
        Series14.Name = "Series1"
        Me.ChartSum2.Series.Add(Series14)
        Me.ChartSum2.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum2.TabIndex = 3
        Me.ChartSum2.Text = "Chart3"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ChartSum3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(738, 377)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "RPM"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ChartSum3
        '
        Me.ChartSum3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea16.Name = "ChartArea1"
        Me.ChartSum3.ChartAreas.Add(ChartArea16)
        Legend16.Name = "Legend1"
        Me.ChartSum3.Legends.Add(Legend16)
        Me.ChartSum3.Location = New System.Drawing.Point(5, 4)
        Me.ChartSum3.Name = "ChartSum3"
        Series15.ChartArea = "ChartArea1"
        Series15.Legend = "Legend1"
        Series15.Name = "Series1"
        Me.ChartSum3.Series.Add(Series15)
        Me.ChartSum3.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum3.TabIndex = 4
        Me.ChartSum3.Text = "Chart3"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ChartSum4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(738, 377)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "TH %"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'ChartSum4
        '
        Me.ChartSum4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea17.Name = "ChartArea1"
        Me.ChartSum4.ChartAreas.Add(ChartArea17)
        Legend17.Name = "Legend1"
        Me.ChartSum4.Legends.Add(Legend17)
        Me.ChartSum4.Location = New System.Drawing.Point(5, 4)
        Me.ChartSum4.Name = "ChartSum4"
        Series16.ChartArea = "ChartArea1"
        Series16.Legend = "Legend1"
        Series16.Name = "Series1"
        Me.ChartSum4.Series.Add(Series16)
        Me.ChartSum4.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum4.TabIndex = 4
        Me.ChartSum4.Text = "Chart3"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ChartSum5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(738, 377)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = "Temp"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ChartSum5
        '
        Me.ChartSum5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea18.Name = "ChartArea1"
        ChartArea19.Name = "ChartArea2"
        Me.ChartSum5.ChartAreas.Add(ChartArea18)
        Me.ChartSum5.ChartAreas.Add(ChartArea19)
        Legend18.Name = "Legend1"
        Me.ChartSum5.Legends.Add(Legend18)
        Me.ChartSum5.Location = New System.Drawing.Point(5, 4)
        Me.ChartSum5.Name = "ChartSum5"
        Series17.ChartArea = "ChartArea1"
        Series17.Legend = "Legend1"
        Series17.Name = "Series1"
        Me.ChartSum5.Series.Add(Series17)
        Me.ChartSum5.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum5.TabIndex = 4
        Me.ChartSum5.Text = "Chart3"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.ChartSum6)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(738, 377)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "Batt V"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'ChartSum6
        '
        Me.ChartSum6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea20.Name = "ChartArea1"
        Me.ChartSum6.ChartAreas.Add(ChartArea20)
        Legend19.Name = "Legend1"
        Me.ChartSum6.Legends.Add(Legend19)
        Me.ChartSum6.Location = New System.Drawing.Point(5, 4)
        Me.ChartSum6.Name = "ChartSum6"
        Series18.ChartArea = "ChartArea1"
        Series18.Legend = "Legend1"
        Series18.Name = "Series1"
        Me.ChartSum6.Series.Add(Series18)
        Me.ChartSum6.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum6.TabIndex = 5
        Me.ChartSum6.Text = "Chart3"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.ChartSum7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(738, 377)
        Me.TabPage8.TabIndex = 6
        Me.TabPage8.Text = "Current Ave"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'ChartSum7
        '
        Me.ChartSum7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea21.Name = "ChartArea1"
        Me.ChartSum7.ChartAreas.Add(ChartArea21)
        Legend20.Name = "Legend1"
        Me.ChartSum7.Legends.Add(Legend20)
        Me.ChartSum7.Location = New System.Drawing.Point(5, 4)
        Me.ChartSum7.Name = "ChartSum7"
        Series19.ChartArea = "ChartArea1"
        Series19.Legend = "Legend1"
        Series19.Name = "Series1"
        Me.ChartSum7.Series.Add(Series19)
        Me.ChartSum7.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum7.TabIndex = 6
        Me.ChartSum7.Text = "Chart3"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.ChartSum8)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(738, 377)
        Me.TabPage9.TabIndex = 7
        Me.TabPage9.Text = "mAh"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'ChartSum8
        '
        Me.ChartSum8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea22.Name = "ChartArea1"
        Me.ChartSum8.ChartAreas.Add(ChartArea22)
        Legend21.Name = "Legend1"
        Me.ChartSum8.Legends.Add(Legend21)
        Me.ChartSum8.Location = New System.Drawing.Point(5, 4)
        Me.ChartSum8.Name = "ChartSum8"
        Series20.ChartArea = "ChartArea1"
        Series20.Legend = "Legend1"
        Series20.Name = "Series1"
        Me.ChartSum8.Series.Add(Series20)
        Me.ChartSum8.Size = New System.Drawing.Size(729, 368)
        Me.ChartSum8.TabIndex = 6
        Me.ChartSum8.Text = "Chart3"
        '
        'ButtonSummaryDataLoad
        '
        Me.ButtonSummaryDataLoad.Location = New System.Drawing.Point(6, 6)
        Me.ButtonSummaryDataLoad.Name = "ButtonSummaryDataLoad"
        Me.ButtonSummaryDataLoad.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSummaryDataLoad.TabIndex = 0
        Me.ButtonSummaryDataLoad.Text = "Load"
        Me.ButtonSummaryDataLoad.UseVisualStyleBackColor = True
        '
        'TabPageMov
        '
        Me.TabPageMov.Controls.Add(Me.ButtonMovPlay)
        Me.TabPageMov.Controls.Add(Me.ButtonMovFileOpen)
        Me.TabPageMov.Controls.Add(Me.ButtonMovStartPos)
        Me.TabPageMov.Controls.Add(Me.TextBoxMovStartPos)
        Me.TabPageMov.Controls.Add(Me.TextBoxMovFileName)
        Me.TabPageMov.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.TabPageMov.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMov.Name = "TabPageMov"
        Me.TabPageMov.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageMov.Size = New System.Drawing.Size(875, 471)
        Me.TabPageMov.TabIndex = 5
        Me.TabPageMov.Text = "Mov"
        Me.TabPageMov.UseVisualStyleBackColor = True
        '
        'ButtonMovPlay
        '
        Me.ButtonMovPlay.Location = New System.Drawing.Point(365, 4)
        Me.ButtonMovPlay.Name = "ButtonMovPlay"
        Me.ButtonMovPlay.Size = New System.Drawing.Size(37, 23)
        Me.ButtonMovPlay.TabIndex = 6
        Me.ButtonMovPlay.TabStop = False
        Me.ButtonMovPlay.Text = "Play"
        Me.ButtonMovPlay.UseVisualStyleBackColor = True
        '
        'ButtonMovFileOpen
        '
        Me.ButtonMovFileOpen.Location = New System.Drawing.Point(171, 4)
        Me.ButtonMovFileOpen.Name = "ButtonMovFileOpen"
        Me.ButtonMovFileOpen.Size = New System.Drawing.Size(24, 23)
        Me.ButtonMovFileOpen.TabIndex = 5
        Me.ButtonMovFileOpen.TabStop = False
        Me.ButtonMovFileOpen.Text = "..."
        Me.ButtonMovFileOpen.UseVisualStyleBackColor = True
        '
        'ButtonMovStartPos
        '
        Me.ButtonMovStartPos.Location = New System.Drawing.Point(285, 4)
        Me.ButtonMovStartPos.Name = "ButtonMovStartPos"
        Me.ButtonMovStartPos.Size = New System.Drawing.Size(37, 23)
        Me.ButtonMovStartPos.TabIndex = 4
        Me.ButtonMovStartPos.TabStop = False
        Me.ButtonMovStartPos.Text = "Set"
        Me.ButtonMovStartPos.UseVisualStyleBackColor = True
        '
        'TextBoxMovStartPos
        '
        Me.TextBoxMovStartPos.Location = New System.Drawing.Point(215, 6)
        Me.TextBoxMovStartPos.Name = "TextBoxMovStartPos"
        Me.TextBoxMovStartPos.ReadOnly = True
        Me.TextBoxMovStartPos.Size = New System.Drawing.Size(64, 19)
        Me.TextBoxMovStartPos.TabIndex = 3
        Me.TextBoxMovStartPos.TabStop = False
        Me.TextBoxMovStartPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMovFileName
        '
        Me.TextBoxMovFileName.Location = New System.Drawing.Point(6, 6)
        Me.TextBoxMovFileName.Name = "TextBoxMovFileName"
        Me.TextBoxMovFileName.ReadOnly = True
        Me.TextBoxMovFileName.Size = New System.Drawing.Size(159, 19)
        Me.TextBoxMovFileName.TabIndex = 2
        Me.TextBoxMovFileName.TabStop = False
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(3, 31)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(764, 437)
        Me.AxWindowsMediaPlayer1.TabIndex = 1
        '
        'TextBoxFileNameRef
        '
        Me.TextBoxFileNameRef.ForeColor = System.Drawing.Color.LightGray
        Me.TextBoxFileNameRef.Location = New System.Drawing.Point(60, 30)
        Me.TextBoxFileNameRef.Name = "TextBoxFileNameRef"
        Me.TextBoxFileNameRef.ReadOnly = True
        Me.TextBoxFileNameRef.Size = New System.Drawing.Size(210, 19)
        Me.TextBoxFileNameRef.TabIndex = 65
        Me.TextBoxFileNameRef.TabStop = False
        '
        'ButtonOpenRef
        '
        Me.ButtonOpenRef.Location = New System.Drawing.Point(298, 27)
        Me.ButtonOpenRef.Name = "ButtonOpenRef"
        Me.ButtonOpenRef.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOpenRef.TabIndex = 66
        Me.ButtonOpenRef.TabStop = False
        Me.ButtonOpenRef.Text = "Open"
        Me.ButtonOpenRef.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(12, 30)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 19)
        Me.Label24.TabIndex = 67
        Me.Label24.Text = "Ref"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxRefLap
        '
        Me.ComboBoxRefLap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxRefLap.FormattingEnabled = True
        Me.ComboBoxRefLap.Location = New System.Drawing.Point(536, 29)
        Me.ComboBoxRefLap.Name = "ComboBoxRefLap"
        Me.ComboBoxRefLap.Size = New System.Drawing.Size(123, 20)
        Me.ComboBoxRefLap.TabIndex = 68
        '
        'ComboBoxMainLap
        '
        Me.ComboBoxMainLap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMainLap.FormattingEnabled = True
        Me.ComboBoxMainLap.Location = New System.Drawing.Point(536, 3)
        Me.ComboBoxMainLap.Name = "ComboBoxMainLap"
        Me.ComboBoxMainLap.Size = New System.Drawing.Size(123, 20)
        Me.ComboBoxMainLap.TabIndex = 69
        '
        'PictureBoxClearMain
        '
        Me.PictureBoxClearMain.BackColor = System.Drawing.Color.Black
        Me.PictureBoxClearMain.Image = CType(resources.GetObject("PictureBoxClearMain.Image"), System.Drawing.Image)
        Me.PictureBoxClearMain.Location = New System.Drawing.Point(276, 5)
        Me.PictureBoxClearMain.Name = "PictureBoxClearMain"
        Me.PictureBoxClearMain.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxClearMain.TabIndex = 70
        Me.PictureBoxClearMain.TabStop = False
        '
        'PictureBoxClearRef
        '
        Me.PictureBoxClearRef.BackColor = System.Drawing.Color.Black
        Me.PictureBoxClearRef.Image = CType(resources.GetObject("PictureBoxClearRef.Image"), System.Drawing.Image)
        Me.PictureBoxClearRef.Location = New System.Drawing.Point(276, 30)
        Me.PictureBoxClearRef.Name = "PictureBoxClearRef"
        Me.PictureBoxClearRef.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxClearRef.TabIndex = 71
        Me.PictureBoxClearRef.TabStop = False
        '
        'OpenFileDialogMovFile
        '
        Me.OpenFileDialogMovFile.FileName = "sample.mov"
        Me.OpenFileDialogMovFile.Filter = "Movie Files|*.mov;*.avi;*.mp4|All files|*.*"
        '
        'TextBoxLapsAndTimeMain
        '
        Me.TextBoxLapsAndTimeMain.Location = New System.Drawing.Point(409, 4)
        Me.TextBoxLapsAndTimeMain.Name = "TextBoxLapsAndTimeMain"
        Me.TextBoxLapsAndTimeMain.ReadOnly = True
        Me.TextBoxLapsAndTimeMain.Size = New System.Drawing.Size(121, 19)
        Me.TextBoxLapsAndTimeMain.TabIndex = 72
        Me.TextBoxLapsAndTimeMain.TabStop = False
        '
        'TextBoxLapsAndTimeRef
        '
        Me.TextBoxLapsAndTimeRef.Location = New System.Drawing.Point(409, 30)
        Me.TextBoxLapsAndTimeRef.Name = "TextBoxLapsAndTimeRef"
        Me.TextBoxLapsAndTimeRef.ReadOnly = True
        Me.TextBoxLapsAndTimeRef.Size = New System.Drawing.Size(121, 19)
        Me.TextBoxLapsAndTimeRef.TabIndex = 73
        Me.TextBoxLapsAndTimeRef.TabStop = False
        '
        'LabelLine
        '
        Me.LabelLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelLine.Location = New System.Drawing.Point(709, 86)
        Me.LabelLine.Name = "LabelLine"
        Me.LabelLine.Size = New System.Drawing.Size(2, 382)
        Me.LabelLine.TabIndex = 74
        Me.LabelLine.Visible = False
        '
        'ButtonSectA
        '
        Me.ButtonSectA.Location = New System.Drawing.Point(665, 3)
        Me.ButtonSectA.Name = "ButtonSectA"
        Me.ButtonSectA.Size = New System.Drawing.Size(59, 23)
        Me.ButtonSectA.TabIndex = 75
        Me.ButtonSectA.Text = "ALL"
        Me.ButtonSectA.UseVisualStyleBackColor = True
        '
        'ButtonSect1
        '
        Me.ButtonSect1.Location = New System.Drawing.Point(665, 29)
        Me.ButtonSect1.Name = "ButtonSect1"
        Me.ButtonSect1.Size = New System.Drawing.Size(27, 23)
        Me.ButtonSect1.TabIndex = 76
        Me.ButtonSect1.Text = "1"
        Me.ButtonSect1.UseVisualStyleBackColor = True
        '
        'ButtonSect2
        '
        Me.ButtonSect2.Location = New System.Drawing.Point(697, 29)
        Me.ButtonSect2.Name = "ButtonSect2"
        Me.ButtonSect2.Size = New System.Drawing.Size(27, 23)
        Me.ButtonSect2.TabIndex = 77
        Me.ButtonSect2.Text = "2"
        Me.ButtonSect2.UseVisualStyleBackColor = True
        '
        'ButtonSect3
        '
        Me.ButtonSect3.Location = New System.Drawing.Point(730, 29)
        Me.ButtonSect3.Name = "ButtonSect3"
        Me.ButtonSect3.Size = New System.Drawing.Size(27, 23)
        Me.ButtonSect3.TabIndex = 78
        Me.ButtonSect3.Text = "3"
        Me.ButtonSect3.UseVisualStyleBackColor = True
        '
        'ButtonSect4
        '
        Me.ButtonSect4.Location = New System.Drawing.Point(763, 29)
        Me.ButtonSect4.Name = "ButtonSect4"
        Me.ButtonSect4.Size = New System.Drawing.Size(27, 23)
        Me.ButtonSect4.TabIndex = 79
        Me.ButtonSect4.Text = "4"
        Me.ButtonSect4.UseVisualStyleBackColor = True
        '
        'ButtonSect5
        '
        Me.ButtonSect5.Location = New System.Drawing.Point(796, 29)
        Me.ButtonSect5.Name = "ButtonSect5"
        Me.ButtonSect5.Size = New System.Drawing.Size(27, 23)
        Me.ButtonSect5.TabIndex = 80
        Me.ButtonSect5.Text = "5"
        Me.ButtonSect5.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.ButtonSect5)
        Me.Controls.Add(Me.ButtonSect4)
        Me.Controls.Add(Me.ButtonSect3)
        Me.Controls.Add(Me.ButtonSect2)
        Me.Controls.Add(Me.ButtonSect1)
        Me.Controls.Add(Me.ButtonSectA)
        Me.Controls.Add(Me.LabelLine)
        Me.Controls.Add(Me.TextBoxLapsAndTimeRef)
        Me.Controls.Add(Me.TextBoxLapsAndTimeMain)
        Me.Controls.Add(Me.PictureBoxClearRef)
        Me.Controls.Add(Me.PictureBoxClearMain)
        Me.Controls.Add(Me.ComboBoxMainLap)
        Me.Controls.Add(Me.ComboBoxRefLap)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.ButtonOpenRef)
        Me.Controls.Add(Me.TextBoxFileNameRef)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TextBoxFileNameMain)
        Me.Controls.Add(Me.ButtonOpenMain)
        Me.KeyPreview = True
        Me.Name = "FormMain"
        Me.Text = "Smart Logger Viewer"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageMain.ResumeLayout(False)
        Me.TabPageMain.PerformLayout()
        CType(Me.PictureBoxST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRpm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSub.ResumeLayout(False)
        Me.TabPageSub.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Chart2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageInfo.ResumeLayout(False)
        Me.TabControlDataGrid.ResumeLayout(False)
        Me.TabPageDataGridMain.ResumeLayout(False)
        Me.TabPageDataGridMain.PerformLayout()
        CType(Me.DataGridViewMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDataGridRef.ResumeLayout(False)
        Me.TabPageDataGridRef.PerformLayout()
        CType(Me.DataGridViewRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageConfig.ResumeLayout(False)
        Me.TabPageConfig.PerformLayout()
        Me.TabPageSummary.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.ChartSum1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.ChartSum2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.ChartSum3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.ChartSum4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        CType(Me.ChartSum5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.ChartSum6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.ChartSum7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.ChartSum8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageMov.ResumeLayout(False)
        Me.TabPageMov.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxClearMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxClearRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
