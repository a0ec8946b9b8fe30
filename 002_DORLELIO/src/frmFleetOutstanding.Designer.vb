Partial Class frmFleetOutstanding
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim ColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim ColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer2 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer1 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer3 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer3 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer4 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer6 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer5 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer7 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer6 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer8 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer7 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer9 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer8 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer10 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer9 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer11 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer10 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer12 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer11 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer13 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer12 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer14 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer13 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer16 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer15 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer18 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer17 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer19 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer18 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer15 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer14 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer17 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer16 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer20 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer19 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer22 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer21 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer21 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer20 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer23 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer22 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer25 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer24 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer24 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer23 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer26 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer25 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer28 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer27 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer27 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer26 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer29 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer28 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer31 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer30 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer30 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer29 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer32 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer31 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer34 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer33 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer33 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer32 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer35 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer34 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer37 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer36 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer36 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer35 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer38 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer37 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer41 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer40 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer39 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer38 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer40 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer39 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer42 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer41 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer45 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer44 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer43 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer42 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer44 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer43 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer46 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer45 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer49 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer48 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer47 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer46 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer48 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim RowHeaderRenderer47 As FarPoint.Win.Spread.CellType.RowHeaderRenderer = New FarPoint.Win.Spread.CellType.RowHeaderRenderer
        Dim ColumnHeaderRenderer50 As FarPoint.Win.Spread.CellType.ColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.ColumnHeaderRenderer
        Dim LineSeries2 As FarPoint.Win.Chart.LineSeries = New FarPoint.Win.Chart.LineSeries
        Me.sprFleetOutStandg = New FarPoint.Win.Spread.FpSpread
        Me.SheetView0 = New FarPoint.Win.Spread.SheetView
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView
        Me.SheetView3 = New FarPoint.Win.Spread.SheetView
        Me.sprFleetOutStandg_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.sprFleetOutStandg_Sheet2 = New FarPoint.Win.Spread.SheetView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnSaveExcel = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.SheetView1_SpreadChart1 = New FarPoint.Win.Spread.Chart.SpreadChart(LineSeries2, "Chart 1")
        CType(Me.sprFleetOutStandg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFleetOutStandg_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprFleetOutStandg_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'EnhancedColumnHeaderRenderer1
        '
        CType(EnhancedColumnHeaderRenderer1, System.Windows.Forms.Control).Name = "EnhancedColumnHeaderRenderer1"
        CType(EnhancedColumnHeaderRenderer1, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer1
        '
        CType(ColumnHeaderRenderer1, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer1"
        CType(ColumnHeaderRenderer1, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer4
        '
        CType(ColumnHeaderRenderer4, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer4"
        CType(ColumnHeaderRenderer4, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer2
        '
        CType(RowHeaderRenderer2, System.Windows.Forms.Control).Name = "RowHeaderRenderer2"
        CType(RowHeaderRenderer2, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer2
        '
        CType(ColumnHeaderRenderer2, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer2, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer2, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer2, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer2"
        CType(ColumnHeaderRenderer2, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer2, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer1
        '
        CType(RowHeaderRenderer1, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer1, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer1, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer1, System.Windows.Forms.Control).Name = "RowHeaderRenderer1"
        CType(RowHeaderRenderer1, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer1, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer3
        '
        CType(ColumnHeaderRenderer3, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer3"
        CType(ColumnHeaderRenderer3, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer3
        '
        CType(RowHeaderRenderer3, System.Windows.Forms.Control).Name = "RowHeaderRenderer3"
        CType(RowHeaderRenderer3, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer5
        '
        CType(ColumnHeaderRenderer5, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer5"
        CType(ColumnHeaderRenderer5, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer4
        '
        CType(RowHeaderRenderer4, System.Windows.Forms.Control).Name = "RowHeaderRenderer4"
        CType(RowHeaderRenderer4, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer6
        '
        CType(ColumnHeaderRenderer6, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer6, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer6, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer6, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer6"
        CType(ColumnHeaderRenderer6, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer6, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer5
        '
        CType(RowHeaderRenderer5, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer5, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer5, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer5, System.Windows.Forms.Control).Name = "RowHeaderRenderer5"
        CType(RowHeaderRenderer5, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer5, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer7
        '
        CType(ColumnHeaderRenderer7, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer7"
        CType(ColumnHeaderRenderer7, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer6
        '
        CType(RowHeaderRenderer6, System.Windows.Forms.Control).Name = "RowHeaderRenderer6"
        CType(RowHeaderRenderer6, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer8
        '
        CType(ColumnHeaderRenderer8, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer8"
        CType(ColumnHeaderRenderer8, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer7
        '
        CType(RowHeaderRenderer7, System.Windows.Forms.Control).Name = "RowHeaderRenderer7"
        CType(RowHeaderRenderer7, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer9
        '
        CType(ColumnHeaderRenderer9, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer9, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer9, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer9, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer9"
        CType(ColumnHeaderRenderer9, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer9, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer8
        '
        CType(RowHeaderRenderer8, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer8, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer8, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer8, System.Windows.Forms.Control).Name = "RowHeaderRenderer8"
        CType(RowHeaderRenderer8, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer8, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer10
        '
        CType(ColumnHeaderRenderer10, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer10"
        CType(ColumnHeaderRenderer10, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer9
        '
        CType(RowHeaderRenderer9, System.Windows.Forms.Control).Name = "RowHeaderRenderer9"
        CType(RowHeaderRenderer9, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer11
        '
        CType(ColumnHeaderRenderer11, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer11, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer11, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer11, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer11"
        CType(ColumnHeaderRenderer11, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer11, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer10
        '
        CType(RowHeaderRenderer10, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer10, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer10, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer10, System.Windows.Forms.Control).Name = "RowHeaderRenderer10"
        CType(RowHeaderRenderer10, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer10, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer12
        '
        CType(ColumnHeaderRenderer12, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer12"
        CType(ColumnHeaderRenderer12, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer11
        '
        CType(RowHeaderRenderer11, System.Windows.Forms.Control).Name = "RowHeaderRenderer11"
        CType(RowHeaderRenderer11, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer13
        '
        CType(ColumnHeaderRenderer13, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer13, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer13, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer13, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer13"
        CType(ColumnHeaderRenderer13, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer13, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer12
        '
        CType(RowHeaderRenderer12, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer12, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer12, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer12, System.Windows.Forms.Control).Name = "RowHeaderRenderer12"
        CType(RowHeaderRenderer12, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer12, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer14
        '
        CType(ColumnHeaderRenderer14, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer14"
        CType(ColumnHeaderRenderer14, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer13
        '
        CType(RowHeaderRenderer13, System.Windows.Forms.Control).Name = "RowHeaderRenderer13"
        CType(RowHeaderRenderer13, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer16
        '
        CType(ColumnHeaderRenderer16, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer16"
        CType(ColumnHeaderRenderer16, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer15
        '
        CType(RowHeaderRenderer15, System.Windows.Forms.Control).Name = "RowHeaderRenderer15"
        CType(RowHeaderRenderer15, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer18
        '
        CType(ColumnHeaderRenderer18, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer18, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer18, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer18, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer18"
        CType(ColumnHeaderRenderer18, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer18, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer17
        '
        CType(RowHeaderRenderer17, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer17, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer17, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer17, System.Windows.Forms.Control).Name = "RowHeaderRenderer17"
        CType(RowHeaderRenderer17, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer17, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer19
        '
        CType(ColumnHeaderRenderer19, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer19"
        CType(ColumnHeaderRenderer19, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer18
        '
        CType(RowHeaderRenderer18, System.Windows.Forms.Control).Name = "RowHeaderRenderer18"
        CType(RowHeaderRenderer18, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer15
        '
        CType(ColumnHeaderRenderer15, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer15, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer15, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer15, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer15"
        CType(ColumnHeaderRenderer15, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer15, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer14
        '
        CType(RowHeaderRenderer14, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer14, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer14, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer14, System.Windows.Forms.Control).Name = "RowHeaderRenderer14"
        CType(RowHeaderRenderer14, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer14, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer17
        '
        CType(ColumnHeaderRenderer17, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer17"
        CType(ColumnHeaderRenderer17, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer16
        '
        CType(RowHeaderRenderer16, System.Windows.Forms.Control).Name = "RowHeaderRenderer16"
        CType(RowHeaderRenderer16, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer20
        '
        CType(ColumnHeaderRenderer20, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer20, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer20, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer20, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer20"
        CType(ColumnHeaderRenderer20, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer20, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer19
        '
        CType(RowHeaderRenderer19, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer19, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer19, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer19, System.Windows.Forms.Control).Name = "RowHeaderRenderer19"
        CType(RowHeaderRenderer19, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer19, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer22
        '
        CType(ColumnHeaderRenderer22, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer22"
        CType(ColumnHeaderRenderer22, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer21
        '
        CType(RowHeaderRenderer21, System.Windows.Forms.Control).Name = "RowHeaderRenderer21"
        CType(RowHeaderRenderer21, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer21
        '
        CType(ColumnHeaderRenderer21, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer21, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer21, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer21, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer21"
        CType(ColumnHeaderRenderer21, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer21, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer20
        '
        CType(RowHeaderRenderer20, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer20, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer20, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer20, System.Windows.Forms.Control).Name = "RowHeaderRenderer20"
        CType(RowHeaderRenderer20, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer20, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer23
        '
        CType(ColumnHeaderRenderer23, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer23, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer23, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer23, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer23"
        CType(ColumnHeaderRenderer23, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer23, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer22
        '
        CType(RowHeaderRenderer22, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer22, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer22, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer22, System.Windows.Forms.Control).Name = "RowHeaderRenderer22"
        CType(RowHeaderRenderer22, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer22, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer25
        '
        CType(ColumnHeaderRenderer25, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer25"
        CType(ColumnHeaderRenderer25, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer24
        '
        CType(RowHeaderRenderer24, System.Windows.Forms.Control).Name = "RowHeaderRenderer24"
        CType(RowHeaderRenderer24, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer24
        '
        CType(ColumnHeaderRenderer24, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer24, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer24, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer24, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer24"
        CType(ColumnHeaderRenderer24, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer24, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer23
        '
        CType(RowHeaderRenderer23, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer23, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer23, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer23, System.Windows.Forms.Control).Name = "RowHeaderRenderer23"
        CType(RowHeaderRenderer23, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer23, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer26
        '
        CType(ColumnHeaderRenderer26, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer26, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer26, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer26, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer26"
        CType(ColumnHeaderRenderer26, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer26, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer25
        '
        CType(RowHeaderRenderer25, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer25, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer25, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer25, System.Windows.Forms.Control).Name = "RowHeaderRenderer25"
        CType(RowHeaderRenderer25, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer25, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer28
        '
        CType(ColumnHeaderRenderer28, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer28"
        CType(ColumnHeaderRenderer28, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer27
        '
        CType(RowHeaderRenderer27, System.Windows.Forms.Control).Name = "RowHeaderRenderer27"
        CType(RowHeaderRenderer27, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer27
        '
        CType(ColumnHeaderRenderer27, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer27, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer27, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer27, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer27"
        CType(ColumnHeaderRenderer27, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer27, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer26
        '
        CType(RowHeaderRenderer26, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer26, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer26, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer26, System.Windows.Forms.Control).Name = "RowHeaderRenderer26"
        CType(RowHeaderRenderer26, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer26, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer29
        '
        CType(ColumnHeaderRenderer29, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer29, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer29, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer29, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer29"
        CType(ColumnHeaderRenderer29, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer29, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer28
        '
        CType(RowHeaderRenderer28, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer28, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer28, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer28, System.Windows.Forms.Control).Name = "RowHeaderRenderer28"
        CType(RowHeaderRenderer28, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer28, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer31
        '
        CType(ColumnHeaderRenderer31, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer31"
        CType(ColumnHeaderRenderer31, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer30
        '
        CType(RowHeaderRenderer30, System.Windows.Forms.Control).Name = "RowHeaderRenderer30"
        CType(RowHeaderRenderer30, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer30
        '
        CType(ColumnHeaderRenderer30, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer30, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer30, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer30, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer30"
        CType(ColumnHeaderRenderer30, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer30, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer29
        '
        CType(RowHeaderRenderer29, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer29, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer29, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer29, System.Windows.Forms.Control).Name = "RowHeaderRenderer29"
        CType(RowHeaderRenderer29, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer29, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer32
        '
        CType(ColumnHeaderRenderer32, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer32, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer32, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer32, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer32"
        CType(ColumnHeaderRenderer32, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer32, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer31
        '
        CType(RowHeaderRenderer31, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer31, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer31, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer31, System.Windows.Forms.Control).Name = "RowHeaderRenderer31"
        CType(RowHeaderRenderer31, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer31, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer34
        '
        CType(ColumnHeaderRenderer34, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer34"
        CType(ColumnHeaderRenderer34, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer33
        '
        CType(RowHeaderRenderer33, System.Windows.Forms.Control).Name = "RowHeaderRenderer33"
        CType(RowHeaderRenderer33, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer33
        '
        CType(ColumnHeaderRenderer33, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer33, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer33, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer33, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer33"
        CType(ColumnHeaderRenderer33, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer33, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer32
        '
        CType(RowHeaderRenderer32, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer32, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer32, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer32, System.Windows.Forms.Control).Name = "RowHeaderRenderer32"
        CType(RowHeaderRenderer32, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer32, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer35
        '
        CType(ColumnHeaderRenderer35, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer35, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer35, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer35, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer35"
        CType(ColumnHeaderRenderer35, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer35, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer34
        '
        CType(RowHeaderRenderer34, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer34, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer34, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer34, System.Windows.Forms.Control).Name = "RowHeaderRenderer34"
        CType(RowHeaderRenderer34, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer34, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer37
        '
        CType(ColumnHeaderRenderer37, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer37"
        CType(ColumnHeaderRenderer37, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer36
        '
        CType(RowHeaderRenderer36, System.Windows.Forms.Control).Name = "RowHeaderRenderer36"
        CType(RowHeaderRenderer36, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer36
        '
        CType(ColumnHeaderRenderer36, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer36, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer36, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer36, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer36"
        CType(ColumnHeaderRenderer36, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer36, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer35
        '
        CType(RowHeaderRenderer35, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer35, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer35, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer35, System.Windows.Forms.Control).Name = "RowHeaderRenderer35"
        CType(RowHeaderRenderer35, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer35, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer38
        '
        CType(ColumnHeaderRenderer38, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer38, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer38, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer38, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer38"
        CType(ColumnHeaderRenderer38, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer38, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer37
        '
        CType(RowHeaderRenderer37, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer37, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer37, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer37, System.Windows.Forms.Control).Name = "RowHeaderRenderer37"
        CType(RowHeaderRenderer37, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer37, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer41
        '
        CType(ColumnHeaderRenderer41, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer41"
        CType(ColumnHeaderRenderer41, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer40
        '
        CType(RowHeaderRenderer40, System.Windows.Forms.Control).Name = "RowHeaderRenderer40"
        CType(RowHeaderRenderer40, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer39
        '
        CType(ColumnHeaderRenderer39, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer39, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer39, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer39, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer39"
        CType(ColumnHeaderRenderer39, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer39, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer38
        '
        CType(RowHeaderRenderer38, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer38, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer38, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer38, System.Windows.Forms.Control).Name = "RowHeaderRenderer38"
        CType(RowHeaderRenderer38, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer38, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer40
        '
        CType(ColumnHeaderRenderer40, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer40, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer40, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer40, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer40"
        CType(ColumnHeaderRenderer40, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer40, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer39
        '
        CType(RowHeaderRenderer39, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer39, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer39, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer39, System.Windows.Forms.Control).Name = "RowHeaderRenderer39"
        CType(RowHeaderRenderer39, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer39, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer42
        '
        CType(ColumnHeaderRenderer42, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer42, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer42, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer42, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer42"
        CType(ColumnHeaderRenderer42, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer42, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer41
        '
        CType(RowHeaderRenderer41, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer41, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer41, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer41, System.Windows.Forms.Control).Name = "RowHeaderRenderer41"
        CType(RowHeaderRenderer41, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer41, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer45
        '
        CType(ColumnHeaderRenderer45, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer45"
        CType(ColumnHeaderRenderer45, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer44
        '
        CType(RowHeaderRenderer44, System.Windows.Forms.Control).Name = "RowHeaderRenderer44"
        CType(RowHeaderRenderer44, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer43
        '
        CType(ColumnHeaderRenderer43, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer43, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer43, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer43, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer43"
        CType(ColumnHeaderRenderer43, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer43, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer42
        '
        CType(RowHeaderRenderer42, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer42, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer42, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer42, System.Windows.Forms.Control).Name = "RowHeaderRenderer42"
        CType(RowHeaderRenderer42, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer42, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer44
        '
        CType(ColumnHeaderRenderer44, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer44, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer44, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer44, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer44"
        CType(ColumnHeaderRenderer44, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer44, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer43
        '
        CType(RowHeaderRenderer43, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer43, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer43, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer43, System.Windows.Forms.Control).Name = "RowHeaderRenderer43"
        CType(RowHeaderRenderer43, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer43, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer46
        '
        CType(ColumnHeaderRenderer46, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer46, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer46, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer46, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer46"
        CType(ColumnHeaderRenderer46, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer46, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer45
        '
        CType(RowHeaderRenderer45, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer45, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer45, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer45, System.Windows.Forms.Control).Name = "RowHeaderRenderer45"
        CType(RowHeaderRenderer45, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer45, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer49
        '
        CType(ColumnHeaderRenderer49, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer49"
        CType(ColumnHeaderRenderer49, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer48
        '
        CType(RowHeaderRenderer48, System.Windows.Forms.Control).Name = "RowHeaderRenderer48"
        CType(RowHeaderRenderer48, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer47
        '
        CType(ColumnHeaderRenderer47, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer47, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer47, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer47, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer47"
        CType(ColumnHeaderRenderer47, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer47, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer46
        '
        CType(RowHeaderRenderer46, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer46, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer46, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer46, System.Windows.Forms.Control).Name = "RowHeaderRenderer46"
        CType(RowHeaderRenderer46, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer46, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer48
        '
        CType(ColumnHeaderRenderer48, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer48, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer48, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer48, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer48"
        CType(ColumnHeaderRenderer48, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer48, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'RowHeaderRenderer47
        '
        CType(RowHeaderRenderer47, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(RowHeaderRenderer47, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(RowHeaderRenderer47, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(RowHeaderRenderer47, System.Windows.Forms.Control).Name = "RowHeaderRenderer47"
        CType(RowHeaderRenderer47, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(RowHeaderRenderer47, FarPoint.Win.FpButton).TextRotationAngle = 0
        '
        'ColumnHeaderRenderer50
        '
        CType(ColumnHeaderRenderer50, System.Windows.Forms.Control).BackColor = System.Drawing.SystemColors.Control
        CType(ColumnHeaderRenderer50, System.Windows.Forms.Control).Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CType(ColumnHeaderRenderer50, System.Windows.Forms.Control).ForeColor = System.Drawing.SystemColors.ControlText
        CType(ColumnHeaderRenderer50, System.Windows.Forms.Control).Name = "ColumnHeaderRenderer50"
        CType(ColumnHeaderRenderer50, System.Windows.Forms.Control).RightToLeft = System.Windows.Forms.RightToLeft.No
        CType(ColumnHeaderRenderer50, FarPoint.Win.FpButton).TextRotationAngle = 0
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()

    End Sub
End Class
