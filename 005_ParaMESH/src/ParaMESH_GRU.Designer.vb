<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ParaMESH_GRU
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParaMESH_GRU))
        Me.Tab_GRUControl = New System.Windows.Forms.TabControl()
        Me.Tab_VegParameters = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Brd_RunTimes = New System.Windows.Forms.GroupBox()
        Me.Gen_RunTimes = New System.Windows.Forms.Label()
        Me.Pnl_RunTimes = New System.Windows.Forms.TableLayoutPanel()
        Me.Box_HourlyStopYear = New System.Windows.Forms.TextBox()
        Me.Box_DailyStopYear = New System.Windows.Forms.TextBox()
        Me.Box_HourlyStopDay = New System.Windows.Forms.TextBox()
        Me.Box_DailyStopDay = New System.Windows.Forms.TextBox()
        Me.Lbl_HourlyStop = New System.Windows.Forms.Label()
        Me.Lbl_DailyStop = New System.Windows.Forms.Label()
        Me.Box_HourlyStartYear = New System.Windows.Forms.TextBox()
        Me.Box_DailyStartYear = New System.Windows.Forms.TextBox()
        Me.Box_HourlyStartDay = New System.Windows.Forms.TextBox()
        Me.Box_DailyStartDay = New System.Windows.Forms.TextBox()
        Me.Lbl_DailyStart = New System.Windows.Forms.Label()
        Me.Box_SimStopYear = New System.Windows.Forms.TextBox()
        Me.Lbl_HourlyStart = New System.Windows.Forms.Label()
        Me.Box_SimStartDay = New System.Windows.Forms.TextBox()
        Me.Box_SimStartYear = New System.Windows.Forms.TextBox()
        Me.Lbl_SimStop = New System.Windows.Forms.Label()
        Me.Box_SimStopDay = New System.Windows.Forms.TextBox()
        Me.Lbl_SimStart = New System.Windows.Forms.Label()
        Me.Pnl_FCAN = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_FCAN = New System.Windows.Forms.Button()
        Me.Cmd_LNZ0 = New System.Windows.Forms.Button()
        Me.Cmd_ALVC = New System.Windows.Forms.Button()
        Me.Cmd_ALIC = New System.Windows.Forms.Button()
        Me.Cmd_LAMX = New System.Windows.Forms.Button()
        Me.Cmd_LAMN = New System.Windows.Forms.Button()
        Me.Cmd_CMAS = New System.Windows.Forms.Button()
        Me.Cmd_ROOT = New System.Windows.Forms.Button()
        Me.Cmd_RSMN = New System.Windows.Forms.Button()
        Me.Cmd_QA50 = New System.Windows.Forms.Button()
        Me.Cmd_VPDA = New System.Windows.Forms.Button()
        Me.Cmd_PSGB = New System.Windows.Forms.Button()
        Me.Cmd_VPDB = New System.Windows.Forms.Button()
        Me.Cmd_PSGA = New System.Windows.Forms.Button()
        Me.Tab_SoilParameters = New System.Windows.Forms.TabPage()
        Me.Pnl_RCAN = New System.Windows.Forms.TableLayoutPanel()
        Me.Box_RCAN = New System.Windows.Forms.TextBox()
        Me.Box_SCAN = New System.Windows.Forms.TextBox()
        Me.Box_SNO = New System.Windows.Forms.TextBox()
        Me.Box_ALBS = New System.Windows.Forms.TextBox()
        Me.Box_GRO = New System.Windows.Forms.TextBox()
        Me.Box_RHOS = New System.Windows.Forms.TextBox()
        Me.Lbl_RCAN = New System.Windows.Forms.Label()
        Me.Lbl_SCAN = New System.Windows.Forms.Label()
        Me.Lbl_SNO = New System.Windows.Forms.Label()
        Me.Lbl_ALBS = New System.Windows.Forms.Label()
        Me.Lbl_RHOS = New System.Windows.Forms.Label()
        Me.Lbl_GRO = New System.Windows.Forms.Label()
        Me.Pnl_THLQ = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_THLQ = New System.Windows.Forms.Button()
        Me.Cmd_THIC = New System.Windows.Forms.Button()
        Me.Pnl_TCAN = New System.Windows.Forms.TableLayoutPanel()
        Me.Box_TCAN = New System.Windows.Forms.TextBox()
        Me.Box_TSNO = New System.Windows.Forms.TextBox()
        Me.Box_TPND = New System.Windows.Forms.TextBox()
        Me.Box_ZPND = New System.Windows.Forms.TextBox()
        Me.Lbl_TCAN = New System.Windows.Forms.Label()
        Me.Lbl_TSNO = New System.Windows.Forms.Label()
        Me.Lbl_TPND = New System.Windows.Forms.Label()
        Me.Lbl_ZPND = New System.Windows.Forms.Label()
        Me.Pnl_SAND = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_SAND = New System.Windows.Forms.Button()
        Me.Cmd_CLAY = New System.Windows.Forms.Button()
        Me.Cmd_ORGM = New System.Windows.Forms.Button()
        Me.Cmd_TBAR = New System.Windows.Forms.Button()
        Me.Tab_HydroParameters = New System.Windows.Forms.TabPage()
        Me.Brd_SubProcesses = New System.Windows.Forms.GroupBox()
        Me.Brd_SurfaceRunoff = New System.Windows.Forms.GroupBox()
        Me.Brd_TopoParameters = New System.Windows.Forms.GroupBox()
        Me.Pnl_DRN = New System.Windows.Forms.TableLayoutPanel()
        Me.Box_DRN = New System.Windows.Forms.TextBox()
        Me.Box_GRKF = New System.Windows.Forms.TextBox()
        Me.Box_WFCI = New System.Windows.Forms.TextBox()
        Me.Lbl_DRN = New System.Windows.Forms.Label()
        Me.Lbl_GRKF = New System.Windows.Forms.Label()
        Me.Lbl_WFCI = New System.Windows.Forms.Label()
        Me.Pnl_RSERVC05 = New System.Windows.Forms.TableLayoutPanel()
        Me.Box_WFSF = New System.Windows.Forms.TextBox()
        Me.Lbl_WFSF = New System.Windows.Forms.Label()
        Me.Pnl_DDEN = New System.Windows.Forms.TableLayoutPanel()
        Me.Lbl_DDEN = New System.Windows.Forms.Label()
        Me.Lbl_XSLP = New System.Windows.Forms.Label()
        Me.Lbl_SDEP = New System.Windows.Forms.Label()
        Me.Lbl_FARE = New System.Windows.Forms.Label()
        Me.Box_DDEN = New System.Windows.Forms.TextBox()
        Me.Box_XSLP = New System.Windows.Forms.TextBox()
        Me.Box_SDEP = New System.Windows.Forms.TextBox()
        Me.Box_FARE = New System.Windows.Forms.TextBox()
        Me.Gen_SubProcesses = New System.Windows.Forms.Label()
        Me.Gen_SurfaceRunoff = New System.Windows.Forms.Label()
        Me.Gen_TopoParameters = New System.Windows.Forms.Label()
        Me.Cmd_Continue = New System.Windows.Forms.Button()
        Me.Lbl_GRU = New System.Windows.Forms.Label()
        Me.Box_GRU = New System.Windows.Forms.TextBox()
        Me.Cmd_Help = New System.Windows.Forms.Button()
        Me.Pnl_GRU = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_SaveFiles = New System.Windows.Forms.Button()
        Me.Cmd_ShowMore = New System.Windows.Forms.Button()
        Me.Pnl_ShowMore = New System.Windows.Forms.TableLayoutPanel()
        Me.Cmd_Preference = New System.Windows.Forms.Button()
        Me.Cmd_RunMESH = New System.Windows.Forms.Button()
        Me.Tab_GRUControl.SuspendLayout()
        Me.Tab_VegParameters.SuspendLayout()
        Me.Pnl_RunTimes.SuspendLayout()
        Me.Pnl_FCAN.SuspendLayout()
        Me.Tab_SoilParameters.SuspendLayout()
        Me.Pnl_RCAN.SuspendLayout()
        Me.Pnl_THLQ.SuspendLayout()
        Me.Pnl_TCAN.SuspendLayout()
        Me.Pnl_SAND.SuspendLayout()
        Me.Tab_HydroParameters.SuspendLayout()
        Me.Pnl_DRN.SuspendLayout()
        Me.Pnl_RSERVC05.SuspendLayout()
        Me.Pnl_DDEN.SuspendLayout()
        Me.Pnl_GRU.SuspendLayout()
        Me.Pnl_ShowMore.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab_GRUControl
        '
        Me.Tab_GRUControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_GRUControl.Controls.Add(Me.Tab_VegParameters)
        Me.Tab_GRUControl.Controls.Add(Me.Tab_SoilParameters)
        Me.Tab_GRUControl.Controls.Add(Me.Tab_HydroParameters)
        Me.Tab_GRUControl.Location = New System.Drawing.Point(12, 42)
        Me.Tab_GRUControl.Name = "Tab_GRUControl"
        Me.Tab_GRUControl.SelectedIndex = 0
        Me.Tab_GRUControl.Size = New System.Drawing.Size(394, 511)
        Me.Tab_GRUControl.TabIndex = 0
        '
        'Tab_VegParameters
        '
        Me.Tab_VegParameters.Controls.Add(Me.GroupBox1)
        Me.Tab_VegParameters.Controls.Add(Me.Label1)
        Me.Tab_VegParameters.Controls.Add(Me.Brd_RunTimes)
        Me.Tab_VegParameters.Controls.Add(Me.Gen_RunTimes)
        Me.Tab_VegParameters.Controls.Add(Me.Pnl_RunTimes)
        Me.Tab_VegParameters.Controls.Add(Me.Pnl_FCAN)
        Me.Tab_VegParameters.Location = New System.Drawing.Point(4, 22)
        Me.Tab_VegParameters.Name = "Tab_VegParameters"
        Me.Tab_VegParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_VegParameters.Size = New System.Drawing.Size(386, 485)
        Me.Tab_VegParameters.TabIndex = 0
        Me.Tab_VegParameters.Text = "Vegetation"
        Me.Tab_VegParameters.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(138, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(245, 5)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label1.Location = New System.Drawing.Point(6, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Canopy Type Parameters"
        '
        'Brd_RunTimes
        '
        Me.Brd_RunTimes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Brd_RunTimes.Location = New System.Drawing.Point(196, 340)
        Me.Brd_RunTimes.Name = "Brd_RunTimes"
        Me.Brd_RunTimes.Size = New System.Drawing.Size(184, 5)
        Me.Brd_RunTimes.TabIndex = 0
        Me.Brd_RunTimes.TabStop = False
        '
        'Gen_RunTimes
        '
        Me.Gen_RunTimes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gen_RunTimes.AutoSize = True
        Me.Gen_RunTimes.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Gen_RunTimes.Location = New System.Drawing.Point(3, 336)
        Me.Gen_RunTimes.Name = "Gen_RunTimes"
        Me.Gen_RunTimes.Size = New System.Drawing.Size(187, 13)
        Me.Gen_RunTimes.TabIndex = 0
        Me.Gen_RunTimes.Text = "CLASS Run Times ( Julian Day, Year )"
        '
        'Pnl_RunTimes
        '
        Me.Pnl_RunTimes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_RunTimes.ColumnCount = 7
        Me.Pnl_RunTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.Pnl_RunTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.Pnl_RunTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_RunTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_RunTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.Pnl_RunTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_RunTimes.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.Pnl_RunTimes.Controls.Add(Me.Box_HourlyStopYear, 5, 0)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_DailyStopYear, 5, 1)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_HourlyStopDay, 4, 0)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_DailyStopDay, 4, 1)
        Me.Pnl_RunTimes.Controls.Add(Me.Lbl_HourlyStop, 3, 0)
        Me.Pnl_RunTimes.Controls.Add(Me.Lbl_DailyStop, 3, 1)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_HourlyStartYear, 2, 0)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_DailyStartYear, 2, 1)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_HourlyStartDay, 1, 0)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_DailyStartDay, 1, 1)
        Me.Pnl_RunTimes.Controls.Add(Me.Lbl_DailyStart, 0, 1)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_SimStopYear, 5, 2)
        Me.Pnl_RunTimes.Controls.Add(Me.Lbl_HourlyStart, 0, 0)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_SimStartDay, 1, 2)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_SimStartYear, 2, 2)
        Me.Pnl_RunTimes.Controls.Add(Me.Lbl_SimStop, 3, 2)
        Me.Pnl_RunTimes.Controls.Add(Me.Box_SimStopDay, 4, 2)
        Me.Pnl_RunTimes.Controls.Add(Me.Lbl_SimStart, 0, 2)
        Me.Pnl_RunTimes.Location = New System.Drawing.Point(6, 359)
        Me.Pnl_RunTimes.Name = "Pnl_RunTimes"
        Me.Pnl_RunTimes.RowCount = 3
        Me.Pnl_RunTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RunTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RunTimes.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RunTimes.Size = New System.Drawing.Size(374, 78)
        Me.Pnl_RunTimes.TabIndex = 2
        '
        'Box_HourlyStopYear
        '
        Me.Box_HourlyStopYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_HourlyStopYear.Enabled = False
        Me.Box_HourlyStopYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_HourlyStopYear.Location = New System.Drawing.Point(301, 3)
        Me.Box_HourlyStopYear.MaxLength = 0
        Me.Box_HourlyStopYear.Name = "Box_HourlyStopYear"
        Me.Box_HourlyStopYear.Size = New System.Drawing.Size(50, 20)
        Me.Box_HourlyStopYear.TabIndex = 19
        Me.Box_HourlyStopYear.WordWrap = False
        '
        'Box_DailyStopYear
        '
        Me.Box_DailyStopYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_DailyStopYear.Enabled = False
        Me.Box_DailyStopYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_DailyStopYear.Location = New System.Drawing.Point(301, 29)
        Me.Box_DailyStopYear.MaxLength = 0
        Me.Box_DailyStopYear.Name = "Box_DailyStopYear"
        Me.Box_DailyStopYear.Size = New System.Drawing.Size(50, 20)
        Me.Box_DailyStopYear.TabIndex = 23
        Me.Box_DailyStopYear.WordWrap = False
        '
        'Box_HourlyStopDay
        '
        Me.Box_HourlyStopDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_HourlyStopDay.Enabled = False
        Me.Box_HourlyStopDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_HourlyStopDay.Location = New System.Drawing.Point(264, 3)
        Me.Box_HourlyStopDay.MaxLength = 0
        Me.Box_HourlyStopDay.Name = "Box_HourlyStopDay"
        Me.Box_HourlyStopDay.Size = New System.Drawing.Size(31, 20)
        Me.Box_HourlyStopDay.TabIndex = 18
        Me.Box_HourlyStopDay.WordWrap = False
        '
        'Box_DailyStopDay
        '
        Me.Box_DailyStopDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_DailyStopDay.Enabled = False
        Me.Box_DailyStopDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_DailyStopDay.Location = New System.Drawing.Point(264, 29)
        Me.Box_DailyStopDay.MaxLength = 0
        Me.Box_DailyStopDay.Name = "Box_DailyStopDay"
        Me.Box_DailyStopDay.Size = New System.Drawing.Size(31, 20)
        Me.Box_DailyStopDay.TabIndex = 22
        Me.Box_DailyStopDay.WordWrap = False
        '
        'Lbl_HourlyStop
        '
        Me.Lbl_HourlyStop.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_HourlyStop.AutoSize = True
        Me.Lbl_HourlyStop.Location = New System.Drawing.Point(229, 6)
        Me.Lbl_HourlyStop.Name = "Lbl_HourlyStop"
        Me.Lbl_HourlyStop.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_HourlyStop.TabIndex = 0
        Me.Lbl_HourlyStop.Text = "Stop"
        Me.Lbl_HourlyStop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl_DailyStop
        '
        Me.Lbl_DailyStop.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_DailyStop.AutoSize = True
        Me.Lbl_DailyStop.Location = New System.Drawing.Point(229, 32)
        Me.Lbl_DailyStop.Name = "Lbl_DailyStop"
        Me.Lbl_DailyStop.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_DailyStop.TabIndex = 0
        Me.Lbl_DailyStop.Text = "Stop"
        Me.Lbl_DailyStop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Box_HourlyStartYear
        '
        Me.Box_HourlyStartYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_HourlyStartYear.Enabled = False
        Me.Box_HourlyStartYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_HourlyStartYear.Location = New System.Drawing.Point(152, 3)
        Me.Box_HourlyStartYear.MaxLength = 0
        Me.Box_HourlyStartYear.Name = "Box_HourlyStartYear"
        Me.Box_HourlyStartYear.Size = New System.Drawing.Size(50, 20)
        Me.Box_HourlyStartYear.TabIndex = 17
        Me.Box_HourlyStartYear.WordWrap = False
        '
        'Box_DailyStartYear
        '
        Me.Box_DailyStartYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_DailyStartYear.Enabled = False
        Me.Box_DailyStartYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_DailyStartYear.Location = New System.Drawing.Point(152, 29)
        Me.Box_DailyStartYear.MaxLength = 0
        Me.Box_DailyStartYear.Name = "Box_DailyStartYear"
        Me.Box_DailyStartYear.Size = New System.Drawing.Size(50, 20)
        Me.Box_DailyStartYear.TabIndex = 21
        Me.Box_DailyStartYear.WordWrap = False
        '
        'Box_HourlyStartDay
        '
        Me.Box_HourlyStartDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_HourlyStartDay.Enabled = False
        Me.Box_HourlyStartDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_HourlyStartDay.Location = New System.Drawing.Point(115, 3)
        Me.Box_HourlyStartDay.MaxLength = 0
        Me.Box_HourlyStartDay.Name = "Box_HourlyStartDay"
        Me.Box_HourlyStartDay.Size = New System.Drawing.Size(31, 20)
        Me.Box_HourlyStartDay.TabIndex = 16
        Me.Box_HourlyStartDay.WordWrap = False
        '
        'Box_DailyStartDay
        '
        Me.Box_DailyStartDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_DailyStartDay.Enabled = False
        Me.Box_DailyStartDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_DailyStartDay.Location = New System.Drawing.Point(115, 29)
        Me.Box_DailyStartDay.MaxLength = 0
        Me.Box_DailyStartDay.Name = "Box_DailyStartDay"
        Me.Box_DailyStartDay.Size = New System.Drawing.Size(31, 20)
        Me.Box_DailyStartDay.TabIndex = 20
        Me.Box_DailyStartDay.WordWrap = False
        '
        'Lbl_DailyStart
        '
        Me.Lbl_DailyStart.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_DailyStart.AutoSize = True
        Me.Lbl_DailyStart.Location = New System.Drawing.Point(54, 32)
        Me.Lbl_DailyStart.Name = "Lbl_DailyStart"
        Me.Lbl_DailyStart.Size = New System.Drawing.Size(55, 13)
        Me.Lbl_DailyStart.TabIndex = 0
        Me.Lbl_DailyStart.Text = "Daily Start"
        Me.Lbl_DailyStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Box_SimStopYear
        '
        Me.Box_SimStopYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_SimStopYear.Enabled = False
        Me.Box_SimStopYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_SimStopYear.Location = New System.Drawing.Point(301, 55)
        Me.Box_SimStopYear.MaxLength = 0
        Me.Box_SimStopYear.Name = "Box_SimStopYear"
        Me.Box_SimStopYear.Size = New System.Drawing.Size(50, 20)
        Me.Box_SimStopYear.TabIndex = 27
        Me.Box_SimStopYear.WordWrap = False
        '
        'Lbl_HourlyStart
        '
        Me.Lbl_HourlyStart.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_HourlyStart.AutoSize = True
        Me.Lbl_HourlyStart.Location = New System.Drawing.Point(47, 6)
        Me.Lbl_HourlyStart.Name = "Lbl_HourlyStart"
        Me.Lbl_HourlyStart.Size = New System.Drawing.Size(62, 13)
        Me.Lbl_HourlyStart.TabIndex = 0
        Me.Lbl_HourlyStart.Text = "Hourly Start"
        Me.Lbl_HourlyStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Box_SimStartDay
        '
        Me.Box_SimStartDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_SimStartDay.Enabled = False
        Me.Box_SimStartDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_SimStartDay.Location = New System.Drawing.Point(115, 55)
        Me.Box_SimStartDay.MaxLength = 0
        Me.Box_SimStartDay.Name = "Box_SimStartDay"
        Me.Box_SimStartDay.Size = New System.Drawing.Size(31, 20)
        Me.Box_SimStartDay.TabIndex = 24
        Me.Box_SimStartDay.WordWrap = False
        '
        'Box_SimStartYear
        '
        Me.Box_SimStartYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_SimStartYear.Enabled = False
        Me.Box_SimStartYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_SimStartYear.Location = New System.Drawing.Point(152, 55)
        Me.Box_SimStartYear.MaxLength = 0
        Me.Box_SimStartYear.Name = "Box_SimStartYear"
        Me.Box_SimStartYear.Size = New System.Drawing.Size(50, 20)
        Me.Box_SimStartYear.TabIndex = 25
        Me.Box_SimStartYear.WordWrap = False
        '
        'Lbl_SimStop
        '
        Me.Lbl_SimStop.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_SimStop.AutoSize = True
        Me.Lbl_SimStop.Location = New System.Drawing.Point(229, 58)
        Me.Lbl_SimStop.Name = "Lbl_SimStop"
        Me.Lbl_SimStop.Size = New System.Drawing.Size(29, 13)
        Me.Lbl_SimStop.TabIndex = 0
        Me.Lbl_SimStop.Text = "Stop"
        Me.Lbl_SimStop.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Box_SimStopDay
        '
        Me.Box_SimStopDay.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_SimStopDay.Enabled = False
        Me.Box_SimStopDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_SimStopDay.Location = New System.Drawing.Point(264, 55)
        Me.Box_SimStopDay.MaxLength = 0
        Me.Box_SimStopDay.Name = "Box_SimStopDay"
        Me.Box_SimStopDay.Size = New System.Drawing.Size(31, 20)
        Me.Box_SimStopDay.TabIndex = 26
        Me.Box_SimStopDay.WordWrap = False
        '
        'Lbl_SimStart
        '
        Me.Lbl_SimStart.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_SimStart.AutoSize = True
        Me.Lbl_SimStart.Location = New System.Drawing.Point(43, 58)
        Me.Lbl_SimStart.Name = "Lbl_SimStart"
        Me.Lbl_SimStart.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_SimStart.TabIndex = 0
        Me.Lbl_SimStart.Tag = ""
        Me.Lbl_SimStart.Text = "CLASS Start"
        Me.Lbl_SimStart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Pnl_FCAN
        '
        Me.Pnl_FCAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_FCAN.ColumnCount = 2
        Me.Pnl_FCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pnl_FCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_FCAN, 0, 0)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_LNZ0, 0, 1)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_ALVC, 0, 2)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_ALIC, 0, 3)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_LAMX, 1, 0)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_LAMN, 1, 1)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_CMAS, 1, 2)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_ROOT, 1, 3)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_RSMN, 1, 4)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_QA50, 0, 5)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_VPDA, 0, 6)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_PSGB, 0, 9)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_VPDB, 0, 7)
        Me.Pnl_FCAN.Controls.Add(Me.Cmd_PSGA, 0, 8)
        Me.Pnl_FCAN.Location = New System.Drawing.Point(6, 29)
        Me.Pnl_FCAN.Name = "Pnl_FCAN"
        Me.Pnl_FCAN.RowCount = 10
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_FCAN.Size = New System.Drawing.Size(374, 299)
        Me.Pnl_FCAN.TabIndex = 1
        '
        'Cmd_FCAN
        '
        Me.Cmd_FCAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_FCAN.Enabled = False
        Me.Cmd_FCAN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_FCAN.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_FCAN.Name = "Cmd_FCAN"
        Me.Cmd_FCAN.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_FCAN.TabIndex = 2
        Me.Cmd_FCAN.Text = "FCAN"
        Me.Cmd_FCAN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_FCAN.UseVisualStyleBackColor = True
        '
        'Cmd_LNZ0
        '
        Me.Cmd_LNZ0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_LNZ0.Enabled = False
        Me.Cmd_LNZ0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_LNZ0.Location = New System.Drawing.Point(3, 33)
        Me.Cmd_LNZ0.Name = "Cmd_LNZ0"
        Me.Cmd_LNZ0.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_LNZ0.TabIndex = 4
        Me.Cmd_LNZ0.Text = "LNZ0"
        Me.Cmd_LNZ0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_LNZ0.UseVisualStyleBackColor = True
        '
        'Cmd_ALVC
        '
        Me.Cmd_ALVC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_ALVC.Enabled = False
        Me.Cmd_ALVC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ALVC.Location = New System.Drawing.Point(3, 63)
        Me.Cmd_ALVC.Name = "Cmd_ALVC"
        Me.Cmd_ALVC.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_ALVC.TabIndex = 6
        Me.Cmd_ALVC.Text = "ALVC"
        Me.Cmd_ALVC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_ALVC.UseVisualStyleBackColor = True
        '
        'Cmd_ALIC
        '
        Me.Cmd_ALIC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_ALIC.Enabled = False
        Me.Cmd_ALIC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ALIC.Location = New System.Drawing.Point(3, 93)
        Me.Cmd_ALIC.Name = "Cmd_ALIC"
        Me.Cmd_ALIC.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_ALIC.TabIndex = 8
        Me.Cmd_ALIC.Text = "ALIC"
        Me.Cmd_ALIC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_ALIC.UseVisualStyleBackColor = True
        '
        'Cmd_LAMX
        '
        Me.Cmd_LAMX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_LAMX.Enabled = False
        Me.Cmd_LAMX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_LAMX.Location = New System.Drawing.Point(190, 3)
        Me.Cmd_LAMX.Name = "Cmd_LAMX"
        Me.Cmd_LAMX.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_LAMX.TabIndex = 3
        Me.Cmd_LAMX.Text = "LAMX"
        Me.Cmd_LAMX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_LAMX.UseVisualStyleBackColor = True
        '
        'Cmd_LAMN
        '
        Me.Cmd_LAMN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_LAMN.Enabled = False
        Me.Cmd_LAMN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_LAMN.Location = New System.Drawing.Point(190, 33)
        Me.Cmd_LAMN.Name = "Cmd_LAMN"
        Me.Cmd_LAMN.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_LAMN.TabIndex = 5
        Me.Cmd_LAMN.Text = "LAMN"
        Me.Cmd_LAMN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_LAMN.UseVisualStyleBackColor = True
        '
        'Cmd_CMAS
        '
        Me.Cmd_CMAS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_CMAS.Enabled = False
        Me.Cmd_CMAS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_CMAS.Location = New System.Drawing.Point(190, 63)
        Me.Cmd_CMAS.Name = "Cmd_CMAS"
        Me.Cmd_CMAS.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_CMAS.TabIndex = 7
        Me.Cmd_CMAS.Text = "CMAS"
        Me.Cmd_CMAS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_CMAS.UseVisualStyleBackColor = True
        '
        'Cmd_ROOT
        '
        Me.Cmd_ROOT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_ROOT.Enabled = False
        Me.Cmd_ROOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ROOT.Location = New System.Drawing.Point(190, 93)
        Me.Cmd_ROOT.Name = "Cmd_ROOT"
        Me.Cmd_ROOT.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_ROOT.TabIndex = 9
        Me.Cmd_ROOT.Text = "ROOT"
        Me.Cmd_ROOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_ROOT.UseVisualStyleBackColor = True
        '
        'Cmd_RSMN
        '
        Me.Cmd_RSMN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_RSMN.Enabled = False
        Me.Cmd_RSMN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_RSMN.Location = New System.Drawing.Point(190, 123)
        Me.Cmd_RSMN.Name = "Cmd_RSMN"
        Me.Cmd_RSMN.Size = New System.Drawing.Size(181, 24)
        Me.Cmd_RSMN.TabIndex = 10
        Me.Cmd_RSMN.Text = "RSMN"
        Me.Cmd_RSMN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_RSMN.UseVisualStyleBackColor = True
        '
        'Cmd_QA50
        '
        Me.Cmd_QA50.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Pnl_FCAN.SetColumnSpan(Me.Cmd_QA50, 2)
        Me.Cmd_QA50.Enabled = False
        Me.Cmd_QA50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_QA50.Location = New System.Drawing.Point(3, 153)
        Me.Cmd_QA50.Name = "Cmd_QA50"
        Me.Cmd_QA50.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_QA50.TabIndex = 11
        Me.Cmd_QA50.Text = "QA50"
        Me.Cmd_QA50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_QA50.UseVisualStyleBackColor = True
        '
        'Cmd_VPDA
        '
        Me.Cmd_VPDA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Pnl_FCAN.SetColumnSpan(Me.Cmd_VPDA, 2)
        Me.Cmd_VPDA.Enabled = False
        Me.Cmd_VPDA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_VPDA.Location = New System.Drawing.Point(3, 183)
        Me.Cmd_VPDA.Name = "Cmd_VPDA"
        Me.Cmd_VPDA.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_VPDA.TabIndex = 12
        Me.Cmd_VPDA.Text = "VPDA"
        Me.Cmd_VPDA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_VPDA.UseVisualStyleBackColor = True
        '
        'Cmd_PSGB
        '
        Me.Cmd_PSGB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Pnl_FCAN.SetColumnSpan(Me.Cmd_PSGB, 2)
        Me.Cmd_PSGB.Enabled = False
        Me.Cmd_PSGB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PSGB.Location = New System.Drawing.Point(3, 273)
        Me.Cmd_PSGB.Name = "Cmd_PSGB"
        Me.Cmd_PSGB.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_PSGB.TabIndex = 15
        Me.Cmd_PSGB.Text = "PSGB"
        Me.Cmd_PSGB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_PSGB.UseVisualStyleBackColor = True
        '
        'Cmd_VPDB
        '
        Me.Cmd_VPDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Pnl_FCAN.SetColumnSpan(Me.Cmd_VPDB, 2)
        Me.Cmd_VPDB.Enabled = False
        Me.Cmd_VPDB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_VPDB.Location = New System.Drawing.Point(3, 213)
        Me.Cmd_VPDB.Name = "Cmd_VPDB"
        Me.Cmd_VPDB.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_VPDB.TabIndex = 13
        Me.Cmd_VPDB.Text = "VPDB"
        Me.Cmd_VPDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_VPDB.UseVisualStyleBackColor = True
        '
        'Cmd_PSGA
        '
        Me.Cmd_PSGA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Pnl_FCAN.SetColumnSpan(Me.Cmd_PSGA, 2)
        Me.Cmd_PSGA.Enabled = False
        Me.Cmd_PSGA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_PSGA.Location = New System.Drawing.Point(3, 243)
        Me.Cmd_PSGA.Name = "Cmd_PSGA"
        Me.Cmd_PSGA.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_PSGA.TabIndex = 14
        Me.Cmd_PSGA.Text = "PSGA"
        Me.Cmd_PSGA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_PSGA.UseVisualStyleBackColor = True
        '
        'Tab_SoilParameters
        '
        Me.Tab_SoilParameters.Controls.Add(Me.Pnl_RCAN)
        Me.Tab_SoilParameters.Controls.Add(Me.Pnl_THLQ)
        Me.Tab_SoilParameters.Controls.Add(Me.Pnl_TCAN)
        Me.Tab_SoilParameters.Controls.Add(Me.Pnl_SAND)
        Me.Tab_SoilParameters.Location = New System.Drawing.Point(4, 22)
        Me.Tab_SoilParameters.Name = "Tab_SoilParameters"
        Me.Tab_SoilParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_SoilParameters.Size = New System.Drawing.Size(386, 485)
        Me.Tab_SoilParameters.TabIndex = 0
        Me.Tab_SoilParameters.Text = "Soil and Initial Conditions"
        Me.Tab_SoilParameters.UseVisualStyleBackColor = True
        '
        'Pnl_RCAN
        '
        Me.Pnl_RCAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_RCAN.ColumnCount = 5
        Me.Pnl_RCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.Pnl_RCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_RCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.Pnl_RCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_RCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.Pnl_RCAN.Controls.Add(Me.Box_RCAN, 1, 0)
        Me.Pnl_RCAN.Controls.Add(Me.Box_SCAN, 1, 1)
        Me.Pnl_RCAN.Controls.Add(Me.Box_SNO, 1, 2)
        Me.Pnl_RCAN.Controls.Add(Me.Box_ALBS, 1, 3)
        Me.Pnl_RCAN.Controls.Add(Me.Box_GRO, 1, 5)
        Me.Pnl_RCAN.Controls.Add(Me.Box_RHOS, 1, 4)
        Me.Pnl_RCAN.Controls.Add(Me.Lbl_RCAN, 2, 0)
        Me.Pnl_RCAN.Controls.Add(Me.Lbl_SCAN, 2, 1)
        Me.Pnl_RCAN.Controls.Add(Me.Lbl_SNO, 2, 2)
        Me.Pnl_RCAN.Controls.Add(Me.Lbl_ALBS, 2, 3)
        Me.Pnl_RCAN.Controls.Add(Me.Lbl_RHOS, 2, 4)
        Me.Pnl_RCAN.Controls.Add(Me.Lbl_GRO, 2, 5)
        Me.Pnl_RCAN.Location = New System.Drawing.Point(6, 320)
        Me.Pnl_RCAN.Name = "Pnl_RCAN"
        Me.Pnl_RCAN.RowCount = 6
        Me.Pnl_RCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RCAN.Size = New System.Drawing.Size(374, 156)
        Me.Pnl_RCAN.TabIndex = 4
        '
        'Box_RCAN
        '
        Me.Box_RCAN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_RCAN.Enabled = False
        Me.Box_RCAN.Location = New System.Drawing.Point(21, 3)
        Me.Box_RCAN.MaxLength = 10
        Me.Box_RCAN.Name = "Box_RCAN"
        Me.Box_RCAN.Size = New System.Drawing.Size(50, 20)
        Me.Box_RCAN.TabIndex = 38
        '
        'Box_SCAN
        '
        Me.Box_SCAN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_SCAN.Enabled = False
        Me.Box_SCAN.Location = New System.Drawing.Point(21, 29)
        Me.Box_SCAN.MaxLength = 10
        Me.Box_SCAN.Name = "Box_SCAN"
        Me.Box_SCAN.Size = New System.Drawing.Size(50, 20)
        Me.Box_SCAN.TabIndex = 39
        '
        'Box_SNO
        '
        Me.Box_SNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_SNO.Enabled = False
        Me.Box_SNO.Location = New System.Drawing.Point(21, 55)
        Me.Box_SNO.MaxLength = 10
        Me.Box_SNO.Name = "Box_SNO"
        Me.Box_SNO.Size = New System.Drawing.Size(50, 20)
        Me.Box_SNO.TabIndex = 40
        '
        'Box_ALBS
        '
        Me.Box_ALBS.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_ALBS.Enabled = False
        Me.Box_ALBS.Location = New System.Drawing.Point(21, 81)
        Me.Box_ALBS.MaxLength = 10
        Me.Box_ALBS.Name = "Box_ALBS"
        Me.Box_ALBS.Size = New System.Drawing.Size(50, 20)
        Me.Box_ALBS.TabIndex = 41
        '
        'Box_GRO
        '
        Me.Box_GRO.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_GRO.Enabled = False
        Me.Box_GRO.Location = New System.Drawing.Point(21, 133)
        Me.Box_GRO.MaxLength = 10
        Me.Box_GRO.Name = "Box_GRO"
        Me.Box_GRO.Size = New System.Drawing.Size(50, 20)
        Me.Box_GRO.TabIndex = 43
        '
        'Box_RHOS
        '
        Me.Box_RHOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_RHOS.Enabled = False
        Me.Box_RHOS.Location = New System.Drawing.Point(21, 107)
        Me.Box_RHOS.MaxLength = 10
        Me.Box_RHOS.Name = "Box_RHOS"
        Me.Box_RHOS.Size = New System.Drawing.Size(50, 20)
        Me.Box_RHOS.TabIndex = 42
        '
        'Lbl_RCAN
        '
        Me.Lbl_RCAN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RCAN.AutoSize = True
        Me.Lbl_RCAN.Enabled = False
        Me.Lbl_RCAN.Location = New System.Drawing.Point(77, 6)
        Me.Lbl_RCAN.Name = "Lbl_RCAN"
        Me.Lbl_RCAN.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_RCAN.TabIndex = 0
        Me.Lbl_RCAN.Text = "RCAN"
        '
        'Lbl_SCAN
        '
        Me.Lbl_SCAN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SCAN.AutoSize = True
        Me.Lbl_SCAN.Enabled = False
        Me.Lbl_SCAN.Location = New System.Drawing.Point(77, 32)
        Me.Lbl_SCAN.Name = "Lbl_SCAN"
        Me.Lbl_SCAN.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_SCAN.TabIndex = 0
        Me.Lbl_SCAN.Text = "SCAN"
        '
        'Lbl_SNO
        '
        Me.Lbl_SNO.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SNO.AutoSize = True
        Me.Lbl_SNO.Enabled = False
        Me.Lbl_SNO.Location = New System.Drawing.Point(77, 58)
        Me.Lbl_SNO.Name = "Lbl_SNO"
        Me.Lbl_SNO.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_SNO.TabIndex = 0
        Me.Lbl_SNO.Text = "SNO"
        '
        'Lbl_ALBS
        '
        Me.Lbl_ALBS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ALBS.AutoSize = True
        Me.Lbl_ALBS.Enabled = False
        Me.Lbl_ALBS.Location = New System.Drawing.Point(77, 84)
        Me.Lbl_ALBS.Name = "Lbl_ALBS"
        Me.Lbl_ALBS.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_ALBS.TabIndex = 0
        Me.Lbl_ALBS.Text = "ALBS"
        '
        'Lbl_RHOS
        '
        Me.Lbl_RHOS.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_RHOS.AutoSize = True
        Me.Lbl_RHOS.Enabled = False
        Me.Lbl_RHOS.Location = New System.Drawing.Point(77, 110)
        Me.Lbl_RHOS.Name = "Lbl_RHOS"
        Me.Lbl_RHOS.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_RHOS.TabIndex = 0
        Me.Lbl_RHOS.Text = "RHOS"
        '
        'Lbl_GRO
        '
        Me.Lbl_GRO.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_GRO.AutoSize = True
        Me.Lbl_GRO.Enabled = False
        Me.Lbl_GRO.Location = New System.Drawing.Point(77, 136)
        Me.Lbl_GRO.Name = "Lbl_GRO"
        Me.Lbl_GRO.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_GRO.TabIndex = 0
        Me.Lbl_GRO.Text = "GRO"
        '
        'Pnl_THLQ
        '
        Me.Pnl_THLQ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_THLQ.ColumnCount = 1
        Me.Pnl_THLQ.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pnl_THLQ.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pnl_THLQ.Controls.Add(Me.Cmd_THLQ, 0, 0)
        Me.Pnl_THLQ.Controls.Add(Me.Cmd_THIC, 0, 1)
        Me.Pnl_THLQ.Location = New System.Drawing.Point(6, 250)
        Me.Pnl_THLQ.Name = "Pnl_THLQ"
        Me.Pnl_THLQ.RowCount = 2
        Me.Pnl_THLQ.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pnl_THLQ.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Pnl_THLQ.Size = New System.Drawing.Size(374, 60)
        Me.Pnl_THLQ.TabIndex = 3
        '
        'Cmd_THLQ
        '
        Me.Cmd_THLQ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_THLQ.Enabled = False
        Me.Cmd_THLQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_THLQ.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_THLQ.Name = "Cmd_THLQ"
        Me.Cmd_THLQ.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_THLQ.TabIndex = 36
        Me.Cmd_THLQ.Text = "THLQ"
        Me.Cmd_THLQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_THLQ.UseVisualStyleBackColor = True
        '
        'Cmd_THIC
        '
        Me.Cmd_THIC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_THIC.Enabled = False
        Me.Cmd_THIC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_THIC.Location = New System.Drawing.Point(3, 33)
        Me.Cmd_THIC.Name = "Cmd_THIC"
        Me.Cmd_THIC.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_THIC.TabIndex = 37
        Me.Cmd_THIC.Text = "THIC"
        Me.Cmd_THIC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_THIC.UseVisualStyleBackColor = True
        '
        'Pnl_TCAN
        '
        Me.Pnl_TCAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_TCAN.ColumnCount = 5
        Me.Pnl_TCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.Pnl_TCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_TCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.Pnl_TCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_TCAN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.Pnl_TCAN.Controls.Add(Me.Box_TCAN, 1, 0)
        Me.Pnl_TCAN.Controls.Add(Me.Box_TSNO, 1, 1)
        Me.Pnl_TCAN.Controls.Add(Me.Box_TPND, 1, 2)
        Me.Pnl_TCAN.Controls.Add(Me.Box_ZPND, 1, 3)
        Me.Pnl_TCAN.Controls.Add(Me.Lbl_TCAN, 2, 0)
        Me.Pnl_TCAN.Controls.Add(Me.Lbl_TSNO, 2, 1)
        Me.Pnl_TCAN.Controls.Add(Me.Lbl_TPND, 2, 2)
        Me.Pnl_TCAN.Controls.Add(Me.Lbl_ZPND, 2, 3)
        Me.Pnl_TCAN.Location = New System.Drawing.Point(6, 136)
        Me.Pnl_TCAN.Name = "Pnl_TCAN"
        Me.Pnl_TCAN.RowCount = 4
        Me.Pnl_TCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_TCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_TCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_TCAN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_TCAN.Size = New System.Drawing.Size(374, 104)
        Me.Pnl_TCAN.TabIndex = 2
        '
        'Box_TCAN
        '
        Me.Box_TCAN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_TCAN.Enabled = False
        Me.Box_TCAN.Location = New System.Drawing.Point(21, 3)
        Me.Box_TCAN.MaxLength = 10
        Me.Box_TCAN.Name = "Box_TCAN"
        Me.Box_TCAN.Size = New System.Drawing.Size(50, 20)
        Me.Box_TCAN.TabIndex = 32
        '
        'Box_TSNO
        '
        Me.Box_TSNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_TSNO.Enabled = False
        Me.Box_TSNO.Location = New System.Drawing.Point(21, 29)
        Me.Box_TSNO.MaxLength = 10
        Me.Box_TSNO.Name = "Box_TSNO"
        Me.Box_TSNO.Size = New System.Drawing.Size(50, 20)
        Me.Box_TSNO.TabIndex = 33
        '
        'Box_TPND
        '
        Me.Box_TPND.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_TPND.Enabled = False
        Me.Box_TPND.Location = New System.Drawing.Point(21, 55)
        Me.Box_TPND.MaxLength = 10
        Me.Box_TPND.Name = "Box_TPND"
        Me.Box_TPND.Size = New System.Drawing.Size(50, 20)
        Me.Box_TPND.TabIndex = 34
        '
        'Box_ZPND
        '
        Me.Box_ZPND.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_ZPND.Enabled = False
        Me.Box_ZPND.Location = New System.Drawing.Point(21, 81)
        Me.Box_ZPND.MaxLength = 10
        Me.Box_ZPND.Name = "Box_ZPND"
        Me.Box_ZPND.Size = New System.Drawing.Size(50, 20)
        Me.Box_ZPND.TabIndex = 35
        '
        'Lbl_TCAN
        '
        Me.Lbl_TCAN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TCAN.AutoSize = True
        Me.Lbl_TCAN.Enabled = False
        Me.Lbl_TCAN.Location = New System.Drawing.Point(77, 6)
        Me.Lbl_TCAN.Name = "Lbl_TCAN"
        Me.Lbl_TCAN.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_TCAN.TabIndex = 0
        Me.Lbl_TCAN.Text = "TCAN"
        '
        'Lbl_TSNO
        '
        Me.Lbl_TSNO.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TSNO.AutoSize = True
        Me.Lbl_TSNO.Enabled = False
        Me.Lbl_TSNO.Location = New System.Drawing.Point(77, 32)
        Me.Lbl_TSNO.Name = "Lbl_TSNO"
        Me.Lbl_TSNO.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_TSNO.TabIndex = 0
        Me.Lbl_TSNO.Text = "TSNO"
        '
        'Lbl_TPND
        '
        Me.Lbl_TPND.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_TPND.AutoSize = True
        Me.Lbl_TPND.Enabled = False
        Me.Lbl_TPND.Location = New System.Drawing.Point(77, 58)
        Me.Lbl_TPND.Name = "Lbl_TPND"
        Me.Lbl_TPND.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_TPND.TabIndex = 0
        Me.Lbl_TPND.Text = "TPND"
        '
        'Lbl_ZPND
        '
        Me.Lbl_ZPND.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_ZPND.AutoSize = True
        Me.Lbl_ZPND.Enabled = False
        Me.Lbl_ZPND.Location = New System.Drawing.Point(77, 84)
        Me.Lbl_ZPND.Name = "Lbl_ZPND"
        Me.Lbl_ZPND.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_ZPND.TabIndex = 0
        Me.Lbl_ZPND.Text = "ZPND"
        '
        'Pnl_SAND
        '
        Me.Pnl_SAND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_SAND.ColumnCount = 1
        Me.Pnl_SAND.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Pnl_SAND.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Pnl_SAND.Controls.Add(Me.Cmd_SAND, 0, 0)
        Me.Pnl_SAND.Controls.Add(Me.Cmd_CLAY, 0, 1)
        Me.Pnl_SAND.Controls.Add(Me.Cmd_ORGM, 0, 2)
        Me.Pnl_SAND.Controls.Add(Me.Cmd_TBAR, 0, 3)
        Me.Pnl_SAND.Location = New System.Drawing.Point(6, 6)
        Me.Pnl_SAND.Name = "Pnl_SAND"
        Me.Pnl_SAND.RowCount = 4
        Me.Pnl_SAND.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_SAND.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_SAND.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_SAND.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Pnl_SAND.Size = New System.Drawing.Size(374, 120)
        Me.Pnl_SAND.TabIndex = 1
        '
        'Cmd_SAND
        '
        Me.Cmd_SAND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_SAND.Enabled = False
        Me.Cmd_SAND.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_SAND.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_SAND.Name = "Cmd_SAND"
        Me.Cmd_SAND.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_SAND.TabIndex = 28
        Me.Cmd_SAND.Text = "SAND"
        Me.Cmd_SAND.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_SAND.UseVisualStyleBackColor = True
        '
        'Cmd_CLAY
        '
        Me.Cmd_CLAY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_CLAY.Enabled = False
        Me.Cmd_CLAY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_CLAY.Location = New System.Drawing.Point(3, 33)
        Me.Cmd_CLAY.Name = "Cmd_CLAY"
        Me.Cmd_CLAY.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_CLAY.TabIndex = 29
        Me.Cmd_CLAY.Text = "CLAY"
        Me.Cmd_CLAY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_CLAY.UseVisualStyleBackColor = True
        '
        'Cmd_ORGM
        '
        Me.Cmd_ORGM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_ORGM.Enabled = False
        Me.Cmd_ORGM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_ORGM.Location = New System.Drawing.Point(3, 63)
        Me.Cmd_ORGM.Name = "Cmd_ORGM"
        Me.Cmd_ORGM.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_ORGM.TabIndex = 30
        Me.Cmd_ORGM.Text = "ORGM"
        Me.Cmd_ORGM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_ORGM.UseVisualStyleBackColor = True
        '
        'Cmd_TBAR
        '
        Me.Cmd_TBAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cmd_TBAR.Enabled = False
        Me.Cmd_TBAR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_TBAR.Location = New System.Drawing.Point(3, 93)
        Me.Cmd_TBAR.Name = "Cmd_TBAR"
        Me.Cmd_TBAR.Size = New System.Drawing.Size(368, 24)
        Me.Cmd_TBAR.TabIndex = 31
        Me.Cmd_TBAR.Text = "TBAR"
        Me.Cmd_TBAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cmd_TBAR.UseVisualStyleBackColor = True
        '
        'Tab_HydroParameters
        '
        Me.Tab_HydroParameters.Controls.Add(Me.Brd_SubProcesses)
        Me.Tab_HydroParameters.Controls.Add(Me.Brd_SurfaceRunoff)
        Me.Tab_HydroParameters.Controls.Add(Me.Brd_TopoParameters)
        Me.Tab_HydroParameters.Controls.Add(Me.Pnl_DRN)
        Me.Tab_HydroParameters.Controls.Add(Me.Pnl_RSERVC05)
        Me.Tab_HydroParameters.Controls.Add(Me.Pnl_DDEN)
        Me.Tab_HydroParameters.Controls.Add(Me.Gen_SubProcesses)
        Me.Tab_HydroParameters.Controls.Add(Me.Gen_SurfaceRunoff)
        Me.Tab_HydroParameters.Controls.Add(Me.Gen_TopoParameters)
        Me.Tab_HydroParameters.Location = New System.Drawing.Point(4, 22)
        Me.Tab_HydroParameters.Name = "Tab_HydroParameters"
        Me.Tab_HydroParameters.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_HydroParameters.Size = New System.Drawing.Size(386, 485)
        Me.Tab_HydroParameters.TabIndex = 0
        Me.Tab_HydroParameters.Text = "Hydrologic"
        Me.Tab_HydroParameters.UseVisualStyleBackColor = True
        '
        'Brd_SubProcesses
        '
        Me.Brd_SubProcesses.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Brd_SubProcesses.Location = New System.Drawing.Point(122, 197)
        Me.Brd_SubProcesses.Name = "Brd_SubProcesses"
        Me.Brd_SubProcesses.Size = New System.Drawing.Size(258, 5)
        Me.Brd_SubProcesses.TabIndex = 0
        Me.Brd_SubProcesses.TabStop = False
        '
        'Brd_SurfaceRunoff
        '
        Me.Brd_SurfaceRunoff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Brd_SurfaceRunoff.Location = New System.Drawing.Point(155, 143)
        Me.Brd_SurfaceRunoff.Name = "Brd_SurfaceRunoff"
        Me.Brd_SurfaceRunoff.Size = New System.Drawing.Size(225, 5)
        Me.Brd_SurfaceRunoff.TabIndex = 0
        Me.Brd_SurfaceRunoff.TabStop = False
        '
        'Brd_TopoParameters
        '
        Me.Brd_TopoParameters.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Brd_TopoParameters.Location = New System.Drawing.Point(155, 11)
        Me.Brd_TopoParameters.Name = "Brd_TopoParameters"
        Me.Brd_TopoParameters.Size = New System.Drawing.Size(225, 5)
        Me.Brd_TopoParameters.TabIndex = 0
        Me.Brd_TopoParameters.TabStop = False
        '
        'Pnl_DRN
        '
        Me.Pnl_DRN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_DRN.ColumnCount = 3
        Me.Pnl_DRN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.Pnl_DRN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_DRN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.Pnl_DRN.Controls.Add(Me.Box_DRN, 1, 0)
        Me.Pnl_DRN.Controls.Add(Me.Box_GRKF, 1, 1)
        Me.Pnl_DRN.Controls.Add(Me.Box_WFCI, 1, 2)
        Me.Pnl_DRN.Controls.Add(Me.Lbl_DRN, 2, 0)
        Me.Pnl_DRN.Controls.Add(Me.Lbl_GRKF, 2, 1)
        Me.Pnl_DRN.Controls.Add(Me.Lbl_WFCI, 2, 2)
        Me.Pnl_DRN.Location = New System.Drawing.Point(6, 216)
        Me.Pnl_DRN.Name = "Pnl_DRN"
        Me.Pnl_DRN.RowCount = 4
        Me.Pnl_DRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DRN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DRN.Size = New System.Drawing.Size(374, 104)
        Me.Pnl_DRN.TabIndex = 3
        '
        'Box_DRN
        '
        Me.Box_DRN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_DRN.Enabled = False
        Me.Box_DRN.Location = New System.Drawing.Point(21, 3)
        Me.Box_DRN.MaxLength = 8
        Me.Box_DRN.Name = "Box_DRN"
        Me.Box_DRN.Size = New System.Drawing.Size(50, 20)
        Me.Box_DRN.TabIndex = 49
        '
        'Box_GRKF
        '
        Me.Box_GRKF.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_GRKF.Enabled = False
        Me.Box_GRKF.Location = New System.Drawing.Point(21, 29)
        Me.Box_GRKF.MaxLength = 8
        Me.Box_GRKF.Name = "Box_GRKF"
        Me.Box_GRKF.Size = New System.Drawing.Size(50, 20)
        Me.Box_GRKF.TabIndex = 50
        '
        'Box_WFCI
        '
        Me.Box_WFCI.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_WFCI.Enabled = False
        Me.Box_WFCI.Location = New System.Drawing.Point(21, 55)
        Me.Box_WFCI.MaxLength = 8
        Me.Box_WFCI.Name = "Box_WFCI"
        Me.Box_WFCI.Size = New System.Drawing.Size(50, 20)
        Me.Box_WFCI.TabIndex = 51
        '
        'Lbl_DRN
        '
        Me.Lbl_DRN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DRN.AutoSize = True
        Me.Lbl_DRN.Enabled = False
        Me.Lbl_DRN.Location = New System.Drawing.Point(77, 6)
        Me.Lbl_DRN.Name = "Lbl_DRN"
        Me.Lbl_DRN.Size = New System.Drawing.Size(31, 13)
        Me.Lbl_DRN.TabIndex = 0
        Me.Lbl_DRN.Text = "DRN"
        '
        'Lbl_GRKF
        '
        Me.Lbl_GRKF.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_GRKF.AutoSize = True
        Me.Lbl_GRKF.Enabled = False
        Me.Lbl_GRKF.Location = New System.Drawing.Point(77, 32)
        Me.Lbl_GRKF.Name = "Lbl_GRKF"
        Me.Lbl_GRKF.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_GRKF.TabIndex = 0
        Me.Lbl_GRKF.Text = "GRKF"
        '
        'Lbl_WFCI
        '
        Me.Lbl_WFCI.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_WFCI.AutoSize = True
        Me.Lbl_WFCI.Enabled = False
        Me.Lbl_WFCI.Location = New System.Drawing.Point(77, 58)
        Me.Lbl_WFCI.Name = "Lbl_WFCI"
        Me.Lbl_WFCI.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_WFCI.TabIndex = 0
        Me.Lbl_WFCI.Text = "WFCI"
        '
        'Pnl_RSERVC05
        '
        Me.Pnl_RSERVC05.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_RSERVC05.ColumnCount = 3
        Me.Pnl_RSERVC05.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.Pnl_RSERVC05.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_RSERVC05.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.Pnl_RSERVC05.Controls.Add(Me.Box_WFSF, 1, 0)
        Me.Pnl_RSERVC05.Controls.Add(Me.Lbl_WFSF, 2, 0)
        Me.Pnl_RSERVC05.Location = New System.Drawing.Point(6, 160)
        Me.Pnl_RSERVC05.Name = "Pnl_RSERVC05"
        Me.Pnl_RSERVC05.RowCount = 1
        Me.Pnl_RSERVC05.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RSERVC05.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_RSERVC05.Size = New System.Drawing.Size(374, 26)
        Me.Pnl_RSERVC05.TabIndex = 2
        '
        'Box_WFSF
        '
        Me.Box_WFSF.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_WFSF.Enabled = False
        Me.Box_WFSF.Location = New System.Drawing.Point(21, 3)
        Me.Box_WFSF.MaxLength = 8
        Me.Box_WFSF.Name = "Box_WFSF"
        Me.Box_WFSF.Size = New System.Drawing.Size(50, 20)
        Me.Box_WFSF.TabIndex = 48
        '
        'Lbl_WFSF
        '
        Me.Lbl_WFSF.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_WFSF.AutoSize = True
        Me.Lbl_WFSF.Enabled = False
        Me.Lbl_WFSF.Location = New System.Drawing.Point(77, 6)
        Me.Lbl_WFSF.Name = "Lbl_WFSF"
        Me.Lbl_WFSF.Size = New System.Drawing.Size(37, 13)
        Me.Lbl_WFSF.TabIndex = 0
        Me.Lbl_WFSF.Text = "WFSF"
        '
        'Pnl_DDEN
        '
        Me.Pnl_DDEN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_DDEN.ColumnCount = 3
        Me.Pnl_DDEN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.Pnl_DDEN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.Pnl_DDEN.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.Pnl_DDEN.Controls.Add(Me.Lbl_DDEN, 2, 0)
        Me.Pnl_DDEN.Controls.Add(Me.Lbl_XSLP, 2, 1)
        Me.Pnl_DDEN.Controls.Add(Me.Lbl_SDEP, 2, 2)
        Me.Pnl_DDEN.Controls.Add(Me.Lbl_FARE, 2, 3)
        Me.Pnl_DDEN.Controls.Add(Me.Box_DDEN, 1, 0)
        Me.Pnl_DDEN.Controls.Add(Me.Box_XSLP, 1, 1)
        Me.Pnl_DDEN.Controls.Add(Me.Box_SDEP, 1, 2)
        Me.Pnl_DDEN.Controls.Add(Me.Box_FARE, 1, 3)
        Me.Pnl_DDEN.Location = New System.Drawing.Point(6, 28)
        Me.Pnl_DDEN.Name = "Pnl_DDEN"
        Me.Pnl_DDEN.RowCount = 4
        Me.Pnl_DDEN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DDEN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DDEN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DDEN.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_DDEN.Size = New System.Drawing.Size(374, 104)
        Me.Pnl_DDEN.TabIndex = 1
        '
        'Lbl_DDEN
        '
        Me.Lbl_DDEN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_DDEN.AutoSize = True
        Me.Lbl_DDEN.Enabled = False
        Me.Lbl_DDEN.Location = New System.Drawing.Point(77, 6)
        Me.Lbl_DDEN.Name = "Lbl_DDEN"
        Me.Lbl_DDEN.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_DDEN.TabIndex = 0
        Me.Lbl_DDEN.Text = "DDEN"
        '
        'Lbl_XSLP
        '
        Me.Lbl_XSLP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_XSLP.AutoSize = True
        Me.Lbl_XSLP.Enabled = False
        Me.Lbl_XSLP.Location = New System.Drawing.Point(77, 32)
        Me.Lbl_XSLP.Name = "Lbl_XSLP"
        Me.Lbl_XSLP.Size = New System.Drawing.Size(34, 13)
        Me.Lbl_XSLP.TabIndex = 0
        Me.Lbl_XSLP.Text = "XSLP"
        '
        'Lbl_SDEP
        '
        Me.Lbl_SDEP.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_SDEP.AutoSize = True
        Me.Lbl_SDEP.Enabled = False
        Me.Lbl_SDEP.Location = New System.Drawing.Point(77, 58)
        Me.Lbl_SDEP.Name = "Lbl_SDEP"
        Me.Lbl_SDEP.Size = New System.Drawing.Size(36, 13)
        Me.Lbl_SDEP.TabIndex = 0
        Me.Lbl_SDEP.Text = "SDEP"
        '
        'Lbl_FARE
        '
        Me.Lbl_FARE.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Lbl_FARE.AutoSize = True
        Me.Lbl_FARE.Enabled = False
        Me.Lbl_FARE.Location = New System.Drawing.Point(77, 84)
        Me.Lbl_FARE.Name = "Lbl_FARE"
        Me.Lbl_FARE.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_FARE.TabIndex = 0
        Me.Lbl_FARE.Text = "FARE"
        '
        'Box_DDEN
        '
        Me.Box_DDEN.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_DDEN.Enabled = False
        Me.Box_DDEN.Location = New System.Drawing.Point(21, 3)
        Me.Box_DDEN.MaxLength = 8
        Me.Box_DDEN.Name = "Box_DDEN"
        Me.Box_DDEN.Size = New System.Drawing.Size(50, 20)
        Me.Box_DDEN.TabIndex = 44
        '
        'Box_XSLP
        '
        Me.Box_XSLP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_XSLP.Enabled = False
        Me.Box_XSLP.Location = New System.Drawing.Point(21, 29)
        Me.Box_XSLP.MaxLength = 8
        Me.Box_XSLP.Name = "Box_XSLP"
        Me.Box_XSLP.Size = New System.Drawing.Size(50, 20)
        Me.Box_XSLP.TabIndex = 45
        '
        'Box_SDEP
        '
        Me.Box_SDEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_SDEP.Enabled = False
        Me.Box_SDEP.Location = New System.Drawing.Point(21, 55)
        Me.Box_SDEP.MaxLength = 8
        Me.Box_SDEP.Name = "Box_SDEP"
        Me.Box_SDEP.Size = New System.Drawing.Size(50, 20)
        Me.Box_SDEP.TabIndex = 46
        '
        'Box_FARE
        '
        Me.Box_FARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_FARE.Enabled = False
        Me.Box_FARE.Location = New System.Drawing.Point(21, 81)
        Me.Box_FARE.MaxLength = 8
        Me.Box_FARE.Name = "Box_FARE"
        Me.Box_FARE.Size = New System.Drawing.Size(50, 20)
        Me.Box_FARE.TabIndex = 47
        '
        'Gen_SubProcesses
        '
        Me.Gen_SubProcesses.AutoSize = True
        Me.Gen_SubProcesses.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Gen_SubProcesses.Location = New System.Drawing.Point(3, 194)
        Me.Gen_SubProcesses.Name = "Gen_SubProcesses"
        Me.Gen_SubProcesses.Size = New System.Drawing.Size(113, 13)
        Me.Gen_SubProcesses.TabIndex = 0
        Me.Gen_SubProcesses.Text = "Subsurface Processes"
        '
        'Gen_SurfaceRunoff
        '
        Me.Gen_SurfaceRunoff.AutoSize = True
        Me.Gen_SurfaceRunoff.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Gen_SurfaceRunoff.Location = New System.Drawing.Point(3, 140)
        Me.Gen_SurfaceRunoff.Name = "Gen_SurfaceRunoff"
        Me.Gen_SurfaceRunoff.Size = New System.Drawing.Size(146, 13)
        Me.Gen_SurfaceRunoff.TabIndex = 0
        Me.Gen_SurfaceRunoff.Text = "Surface Runoff without Snow"
        '
        'Gen_TopoParameters
        '
        Me.Gen_TopoParameters.AutoSize = True
        Me.Gen_TopoParameters.ForeColor = System.Drawing.SystemColors.InactiveCaption
        Me.Gen_TopoParameters.Location = New System.Drawing.Point(3, 8)
        Me.Gen_TopoParameters.Name = "Gen_TopoParameters"
        Me.Gen_TopoParameters.Size = New System.Drawing.Size(146, 13)
        Me.Gen_TopoParameters.TabIndex = 0
        Me.Gen_TopoParameters.Text = "Initial Topographic Conditions"
        '
        'Cmd_Continue
        '
        Me.Cmd_Continue.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Continue.Location = New System.Drawing.Point(412, 422)
        Me.Cmd_Continue.Name = "Cmd_Continue"
        Me.Cmd_Continue.Size = New System.Drawing.Size(100, 23)
        Me.Cmd_Continue.TabIndex = 57
        Me.Cmd_Continue.Text = "Continue"
        Me.Cmd_Continue.UseVisualStyleBackColor = True
        '
        'Lbl_GRU
        '
        Me.Lbl_GRU.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Lbl_GRU.AutoSize = True
        Me.Lbl_GRU.Enabled = False
        Me.Lbl_GRU.Location = New System.Drawing.Point(8, 6)
        Me.Lbl_GRU.Name = "Lbl_GRU"
        Me.Lbl_GRU.Size = New System.Drawing.Size(87, 13)
        Me.Lbl_GRU.TabIndex = 0
        Me.Lbl_GRU.Text = "GRU Description"
        '
        'Box_GRU
        '
        Me.Box_GRU.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Box_GRU.Enabled = False
        Me.Box_GRU.Location = New System.Drawing.Point(101, 3)
        Me.Box_GRU.Name = "Box_GRU"
        Me.Box_GRU.Size = New System.Drawing.Size(290, 20)
        Me.Box_GRU.TabIndex = 1
        Me.Box_GRU.TabStop = False
        '
        'Cmd_Help
        '
        Me.Cmd_Help.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Help.Location = New System.Drawing.Point(412, 139)
        Me.Cmd_Help.Name = "Cmd_Help"
        Me.Cmd_Help.Size = New System.Drawing.Size(100, 23)
        Me.Cmd_Help.TabIndex = 52
        Me.Cmd_Help.Text = "Help File"
        Me.Cmd_Help.UseVisualStyleBackColor = True
        '
        'Pnl_GRU
        '
        Me.Pnl_GRU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_GRU.ColumnCount = 2
        Me.Pnl_GRU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.Pnl_GRU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 75.0!))
        Me.Pnl_GRU.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Pnl_GRU.Controls.Add(Me.Lbl_GRU, 0, 0)
        Me.Pnl_GRU.Controls.Add(Me.Box_GRU, 1, 0)
        Me.Pnl_GRU.Location = New System.Drawing.Point(12, 10)
        Me.Pnl_GRU.Name = "Pnl_GRU"
        Me.Pnl_GRU.RowCount = 1
        Me.Pnl_GRU.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Pnl_GRU.Size = New System.Drawing.Size(394, 26)
        Me.Pnl_GRU.TabIndex = 0
        '
        'Cmd_SaveFiles
        '
        Me.Cmd_SaveFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_SaveFiles.Location = New System.Drawing.Point(412, 378)
        Me.Cmd_SaveFiles.Name = "Cmd_SaveFiles"
        Me.Cmd_SaveFiles.Size = New System.Drawing.Size(100, 23)
        Me.Cmd_SaveFiles.TabIndex = 56
        Me.Cmd_SaveFiles.Text = "Save Files"
        Me.Cmd_SaveFiles.UseVisualStyleBackColor = True
        '
        'Cmd_ShowMore
        '
        Me.Cmd_ShowMore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_ShowMore.Location = New System.Drawing.Point(412, 183)
        Me.Cmd_ShowMore.Name = "Cmd_ShowMore"
        Me.Cmd_ShowMore.Size = New System.Drawing.Size(100, 23)
        Me.Cmd_ShowMore.TabIndex = 53
        Me.Cmd_ShowMore.Text = "» More Options"
        Me.Cmd_ShowMore.UseVisualStyleBackColor = True
        '
        'Pnl_ShowMore
        '
        Me.Pnl_ShowMore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_ShowMore.ColumnCount = 1
        Me.Pnl_ShowMore.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Pnl_ShowMore.Controls.Add(Me.Cmd_Preference, 0, 0)
        Me.Pnl_ShowMore.Controls.Add(Me.Cmd_RunMESH, 0, 1)
        Me.Pnl_ShowMore.Location = New System.Drawing.Point(412, 212)
        Me.Pnl_ShowMore.Name = "Pnl_ShowMore"
        Me.Pnl_ShowMore.RowCount = 5
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
        Me.Pnl_ShowMore.Size = New System.Drawing.Size(100, 130)
        Me.Pnl_ShowMore.TabIndex = 0
        Me.Pnl_ShowMore.Visible = False
        '
        'Cmd_Preference
        '
        Me.Cmd_Preference.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Preference.Location = New System.Drawing.Point(3, 3)
        Me.Cmd_Preference.Name = "Cmd_Preference"
        Me.Cmd_Preference.Size = New System.Drawing.Size(94, 20)
        Me.Cmd_Preference.TabIndex = 54
        Me.Cmd_Preference.Text = "Preferences"
        Me.Cmd_Preference.UseVisualStyleBackColor = True
        '
        'Cmd_RunMESH
        '
        Me.Cmd_RunMESH.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_RunMESH.Location = New System.Drawing.Point(3, 29)
        Me.Cmd_RunMESH.Name = "Cmd_RunMESH"
        Me.Cmd_RunMESH.Size = New System.Drawing.Size(94, 20)
        Me.Cmd_RunMESH.TabIndex = 55
        Me.Cmd_RunMESH.Text = "Run MESH"
        Me.Cmd_RunMESH.UseVisualStyleBackColor = True
        '
        'ParaMESH_GRU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 565)
        Me.Controls.Add(Me.Pnl_ShowMore)
        Me.Controls.Add(Me.Cmd_ShowMore)
        Me.Controls.Add(Me.Cmd_SaveFiles)
        Me.Controls.Add(Me.Pnl_GRU)
        Me.Controls.Add(Me.Cmd_Help)
        Me.Controls.Add(Me.Cmd_Continue)
        Me.Controls.Add(Me.Tab_GRUControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParaMESH_GRU"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GRU Parameterization"
        Me.Tab_GRUControl.ResumeLayout(False)
        Me.Tab_VegParameters.ResumeLayout(False)
        Me.Tab_VegParameters.PerformLayout()
        Me.Pnl_RunTimes.ResumeLayout(False)
        Me.Pnl_RunTimes.PerformLayout()
        Me.Pnl_FCAN.ResumeLayout(False)
        Me.Tab_SoilParameters.ResumeLayout(False)
        Me.Pnl_RCAN.ResumeLayout(False)
        Me.Pnl_RCAN.PerformLayout()
        Me.Pnl_THLQ.ResumeLayout(False)
        Me.Pnl_TCAN.ResumeLayout(False)
        Me.Pnl_TCAN.PerformLayout()
        Me.Pnl_SAND.ResumeLayout(False)
        Me.Tab_HydroParameters.ResumeLayout(False)
        Me.Tab_HydroParameters.PerformLayout()
        Me.Pnl_DRN.ResumeLayout(False)
        Me.Pnl_DRN.PerformLayout()
        Me.Pnl_RSERVC05.ResumeLayout(False)
        Me.Pnl_RSERVC05.PerformLayout()
        Me.Pnl_DDEN.ResumeLayout(False)
        Me.Pnl_DDEN.PerformLayout()
        Me.Pnl_GRU.ResumeLayout(False)
        Me.Pnl_GRU.PerformLayout()
        Me.Pnl_ShowMore.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tab_GRUControl As System.Windows.Forms.TabControl
    Friend WithEvents Tab_VegParameters As System.Windows.Forms.TabPage
    Friend WithEvents Cmd_PSGB As System.Windows.Forms.Button
    Friend WithEvents Lbl_WFCI As System.Windows.Forms.Label
    Friend WithEvents Cmd_PSGA As System.Windows.Forms.Button
    Friend WithEvents Cmd_VPDB As System.Windows.Forms.Button
    Friend WithEvents Lbl_WFSF As System.Windows.Forms.Label
    Friend WithEvents Cmd_VPDA As System.Windows.Forms.Button
    Friend WithEvents Cmd_QA50 As System.Windows.Forms.Button
    Friend WithEvents Lbl_GRKF As System.Windows.Forms.Label
    Friend WithEvents Cmd_RSMN As System.Windows.Forms.Button
    Friend WithEvents Box_DRN As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_XSLP As System.Windows.Forms.Label
    Friend WithEvents Cmd_ROOT As System.Windows.Forms.Button
    Friend WithEvents Box_SDEP As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_ALIC As System.Windows.Forms.Button
    Friend WithEvents Cmd_CMAS As System.Windows.Forms.Button
    Friend WithEvents Box_FARE As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_ALVC As System.Windows.Forms.Button
    Friend WithEvents Lbl_DDEN As System.Windows.Forms.Label
    Friend WithEvents Cmd_LAMN As System.Windows.Forms.Button
    Friend WithEvents Box_DDEN As System.Windows.Forms.TextBox
    Friend WithEvents Cmd_LNZ0 As System.Windows.Forms.Button
    Friend WithEvents Lbl_FARE As System.Windows.Forms.Label
    Friend WithEvents Cmd_LAMX As System.Windows.Forms.Button
    Friend WithEvents Cmd_FCAN As System.Windows.Forms.Button
    Friend WithEvents Lbl_SDEP As System.Windows.Forms.Label
    Friend WithEvents Box_WFCI As System.Windows.Forms.TextBox
    Friend WithEvents Box_XSLP As System.Windows.Forms.TextBox
    Friend WithEvents Box_WFSF As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DRN As System.Windows.Forms.Label
    Friend WithEvents Box_GRKF As System.Windows.Forms.TextBox
    Friend WithEvents Tab_SoilParameters As System.Windows.Forms.TabPage
    Friend WithEvents Cmd_TBAR As System.Windows.Forms.Button
    Friend WithEvents Lbl_TPND As System.Windows.Forms.Label
    Friend WithEvents Lbl_TSNO As System.Windows.Forms.Label
    Friend WithEvents Lbl_TCAN As System.Windows.Forms.Label
    Friend WithEvents Box_GRO As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_GRO As System.Windows.Forms.Label
    Friend WithEvents Box_TPND As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_RHOS As System.Windows.Forms.Label
    Friend WithEvents Box_TSNO As System.Windows.Forms.TextBox
    Friend WithEvents Box_TCAN As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ALBS As System.Windows.Forms.Label
    Friend WithEvents Lbl_SNO As System.Windows.Forms.Label
    Friend WithEvents Lbl_SCAN As System.Windows.Forms.Label
    Friend WithEvents Lbl_RCAN As System.Windows.Forms.Label
    Friend WithEvents Box_RHOS As System.Windows.Forms.TextBox
    Friend WithEvents Box_ALBS As System.Windows.Forms.TextBox
    Friend WithEvents Box_SNO As System.Windows.Forms.TextBox
    Friend WithEvents Box_SCAN As System.Windows.Forms.TextBox
    Friend WithEvents Box_RCAN As System.Windows.Forms.TextBox
    Friend WithEvents Box_ZPND As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ZPND As System.Windows.Forms.Label
    Friend WithEvents Cmd_THIC As System.Windows.Forms.Button
    Friend WithEvents Cmd_THLQ As System.Windows.Forms.Button
    Friend WithEvents Cmd_ORGM As System.Windows.Forms.Button
    Friend WithEvents Cmd_CLAY As System.Windows.Forms.Button
    Friend WithEvents Cmd_SAND As System.Windows.Forms.Button
    Friend WithEvents Cmd_Continue As System.Windows.Forms.Button
    Friend WithEvents Lbl_GRU As System.Windows.Forms.Label
    Friend WithEvents Box_GRU As System.Windows.Forms.TextBox
    Friend WithEvents Tab_HydroParameters As System.Windows.Forms.TabPage
    Friend WithEvents Gen_TopoParameters As System.Windows.Forms.Label
    Friend WithEvents Gen_SurfaceRunoff As System.Windows.Forms.Label
    Friend WithEvents Gen_SubProcesses As System.Windows.Forms.Label
    Friend WithEvents Cmd_Help As System.Windows.Forms.Button
    Friend WithEvents Pnl_FCAN As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pnl_SAND As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pnl_TCAN As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pnl_RCAN As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pnl_THLQ As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pnl_DDEN As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pnl_DRN As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Pnl_RSERVC05 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Brd_SubProcesses As System.Windows.Forms.GroupBox
    Friend WithEvents Brd_SurfaceRunoff As System.Windows.Forms.GroupBox
    Friend WithEvents Brd_TopoParameters As System.Windows.Forms.GroupBox
    Friend WithEvents Pnl_GRU As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_SaveFiles As System.Windows.Forms.Button
    Friend WithEvents Cmd_ShowMore As System.Windows.Forms.Button
    Friend WithEvents Brd_RunTimes As System.Windows.Forms.GroupBox
    Friend WithEvents Gen_RunTimes As System.Windows.Forms.Label
    Friend WithEvents Pnl_RunTimes As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Box_HourlyStopYear As System.Windows.Forms.TextBox
    Friend WithEvents Box_DailyStopYear As System.Windows.Forms.TextBox
    Friend WithEvents Box_HourlyStopDay As System.Windows.Forms.TextBox
    Friend WithEvents Box_DailyStopDay As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_HourlyStop As System.Windows.Forms.Label
    Friend WithEvents Lbl_DailyStop As System.Windows.Forms.Label
    Friend WithEvents Box_HourlyStartYear As System.Windows.Forms.TextBox
    Friend WithEvents Box_DailyStartYear As System.Windows.Forms.TextBox
    Friend WithEvents Box_HourlyStartDay As System.Windows.Forms.TextBox
    Friend WithEvents Box_DailyStartDay As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_DailyStart As System.Windows.Forms.Label
    Friend WithEvents Box_SimStopYear As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_HourlyStart As System.Windows.Forms.Label
    Friend WithEvents Box_SimStartDay As System.Windows.Forms.TextBox
    Friend WithEvents Box_SimStartYear As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_SimStop As System.Windows.Forms.Label
    Friend WithEvents Box_SimStopDay As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_SimStart As System.Windows.Forms.Label
    Friend WithEvents Pnl_ShowMore As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cmd_Preference As System.Windows.Forms.Button
    Friend WithEvents Cmd_RunMESH As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
