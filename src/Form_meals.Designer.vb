<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_meals
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer15 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer16 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedRowHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer()
        Dim EnhancedRowHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin2 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style2")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderGrayscale")
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerGrayscale")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaGrayscale")
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedScrollBarRenderer4 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_meals))
        Me.Lab_table = New System.Windows.Forms.Label()
        Me.ImageList_Table = New System.Windows.Forms.ImageList(Me.components)
        Me.Label_chart = New System.Windows.Forms.Label()
        Me.ImageList_graph = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Pinter = New System.Windows.Forms.Label()
        Me.ImageList_menu = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_infor = New System.Windows.Forms.Label()
        Me.ImageList_menu1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_manual = New System.Windows.Forms.Label()
        Me.ImageList_menu2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Summ = New System.Windows.Forms.Label()
        Me.ImageList_menu3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_admin_bt = New System.Windows.Forms.Label()
        Me.ImageList_admin = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Report_bt = New System.Windows.Forms.Label()
        Me.ImageList_report = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_help_bt = New System.Windows.Forms.Label()
        Me.ImageList_help = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_exit_bt = New System.Windows.Forms.Label()
        Me.ImageList_exit = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Name = New System.Windows.Forms.Label()
        Me.Label_bt1 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label_bt2 = New System.Windows.Forms.Label()
        Me.Label_select = New System.Windows.Forms.Label()
        Me.DTP_Upper = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DTP_Lower = New System.Windows.Forms.DateTimePicker()
        Me.Cmb_Date_Inter = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Sub_Title = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel7.SuspendLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnhancedRowHeaderRenderer1
        '
        EnhancedRowHeaderRenderer1.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.Name = "EnhancedRowHeaderRenderer1"
        EnhancedRowHeaderRenderer1.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer1.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer1.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer2, "EnhancedRowHeaderRenderer2")
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer2.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer2.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer3.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer3.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer4, "EnhancedRowHeaderRenderer4")
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer4.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer4.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer5
        '
        EnhancedRowHeaderRenderer5.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.Name = "EnhancedRowHeaderRenderer5"
        EnhancedRowHeaderRenderer5.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer5.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer5.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer6
        '
        EnhancedRowHeaderRenderer6.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer6, "EnhancedRowHeaderRenderer6")
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer6.Name = "EnhancedRowHeaderRenderer6"
        EnhancedRowHeaderRenderer6.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer6.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer6.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer7
        '
        EnhancedRowHeaderRenderer7.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.Name = "EnhancedRowHeaderRenderer7"
        EnhancedRowHeaderRenderer7.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer7.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer7.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer8
        '
        EnhancedRowHeaderRenderer8.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.Name = "EnhancedRowHeaderRenderer8"
        EnhancedRowHeaderRenderer8.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer8.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer8.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer9
        '
        EnhancedRowHeaderRenderer9.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer9, "EnhancedRowHeaderRenderer9")
        EnhancedRowHeaderRenderer9.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer9.Name = "EnhancedRowHeaderRenderer9"
        EnhancedRowHeaderRenderer9.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer9.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer9.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer10
        '
        EnhancedRowHeaderRenderer10.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.Name = "EnhancedRowHeaderRenderer10"
        EnhancedRowHeaderRenderer10.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer10.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer10.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer11
        '
        EnhancedRowHeaderRenderer11.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer11, "EnhancedRowHeaderRenderer11")
        EnhancedRowHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer11.Name = "EnhancedRowHeaderRenderer11"
        EnhancedRowHeaderRenderer11.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer11.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer11.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer12
        '
        EnhancedRowHeaderRenderer12.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.Name = "EnhancedRowHeaderRenderer12"
        EnhancedRowHeaderRenderer12.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer12.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer12.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer13
        '
        EnhancedRowHeaderRenderer13.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer13, "EnhancedRowHeaderRenderer13")
        EnhancedRowHeaderRenderer13.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer13.Name = "EnhancedRowHeaderRenderer13"
        EnhancedRowHeaderRenderer13.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer13.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer13.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer14
        '
        EnhancedRowHeaderRenderer14.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.Name = "EnhancedRowHeaderRenderer14"
        EnhancedRowHeaderRenderer14.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer14.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer14.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer15
        '
        EnhancedRowHeaderRenderer15.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer15, "EnhancedRowHeaderRenderer15")
        EnhancedRowHeaderRenderer15.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer15.Name = "EnhancedRowHeaderRenderer15"
        EnhancedRowHeaderRenderer15.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer15.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer15.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer16
        '
        EnhancedRowHeaderRenderer16.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.Name = "EnhancedRowHeaderRenderer16"
        EnhancedRowHeaderRenderer16.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer16.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer16.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer17
        '
        EnhancedRowHeaderRenderer17.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(EnhancedRowHeaderRenderer17, "EnhancedRowHeaderRenderer17")
        EnhancedRowHeaderRenderer17.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer17.Name = "EnhancedRowHeaderRenderer17"
        EnhancedRowHeaderRenderer17.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer17.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer17.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer1
        '
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer1"
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0.0R
        '
        'EnhancedColumnHeaderRenderer2
        '
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer2"
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0.0R
        '
        'EnhancedRowHeaderRenderer18
        '
        EnhancedRowHeaderRenderer18.Name = "EnhancedRowHeaderRenderer18"
        EnhancedRowHeaderRenderer18.TextRotationAngle = 0.0R
        '
        'Lab_table
        '
        Me.Lab_table.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_table, "Lab_table")
        Me.Lab_table.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_table.ImageList = Me.ImageList_Table
        Me.Lab_table.Name = "Lab_table"
        '
        'ImageList_Table
        '
        Me.ImageList_Table.ImageStream = CType(resources.GetObject("ImageList_Table.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_Table.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_Table.Images.SetKeyName(0, "table1.png")
        Me.ImageList_Table.Images.SetKeyName(1, "table2.png")
        '
        'Label_chart
        '
        Me.Label_chart.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_chart, "Label_chart")
        Me.Label_chart.ForeColor = System.Drawing.Color.DimGray
        Me.Label_chart.ImageList = Me.ImageList_graph
        Me.Label_chart.Name = "Label_chart"
        '
        'ImageList_graph
        '
        Me.ImageList_graph.ImageStream = CType(resources.GetObject("ImageList_graph.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_graph.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_graph.Images.SetKeyName(0, "graph1.png")
        Me.ImageList_graph.Images.SetKeyName(1, "graph2.png")
        '
        'Lab_Pinter
        '
        Me.Lab_Pinter.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_Pinter, "Lab_Pinter")
        Me.Lab_Pinter.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Pinter.ImageList = Me.ImageList_menu
        Me.Lab_Pinter.Name = "Lab_Pinter"
        '
        'ImageList_menu
        '
        Me.ImageList_menu.ImageStream = CType(resources.GetObject("ImageList_menu.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu.Images.SetKeyName(0, "print2.png")
        Me.ImageList_menu.Images.SetKeyName(1, "print.png")
        '
        'Lab_infor
        '
        Me.Lab_infor.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_infor, "Lab_infor")
        Me.Lab_infor.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_infor.ImageList = Me.ImageList_menu1
        Me.Lab_infor.Name = "Lab_infor"
        '
        'ImageList_menu1
        '
        Me.ImageList_menu1.ImageStream = CType(resources.GetObject("ImageList_menu1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu1.Images.SetKeyName(0, "infor1.png")
        Me.ImageList_menu1.Images.SetKeyName(1, "infor.png")
        '
        'Lab_manual
        '
        Me.Lab_manual.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_manual, "Lab_manual")
        Me.Lab_manual.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_manual.ImageList = Me.ImageList_menu2
        Me.Lab_manual.Name = "Lab_manual"
        '
        'ImageList_menu2
        '
        Me.ImageList_menu2.ImageStream = CType(resources.GetObject("ImageList_menu2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu2.Images.SetKeyName(0, "inp1.png")
        Me.ImageList_menu2.Images.SetKeyName(1, "inp.png")
        '
        'Lab_Summ
        '
        Me.Lab_Summ.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_Summ, "Lab_Summ")
        Me.Lab_Summ.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Summ.ImageList = Me.ImageList_menu3
        Me.Lab_Summ.Name = "Lab_Summ"
        '
        'ImageList_menu3
        '
        Me.ImageList_menu3.ImageStream = CType(resources.GetObject("ImageList_menu3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_menu3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_menu3.Images.SetKeyName(0, "summ1.png")
        Me.ImageList_menu3.Images.SetKeyName(1, "summ.png")
        '
        'Lab_admin_bt
        '
        Me.Lab_admin_bt.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_admin_bt, "Lab_admin_bt")
        Me.Lab_admin_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_admin_bt.ImageList = Me.ImageList_admin
        Me.Lab_admin_bt.Name = "Lab_admin_bt"
        '
        'ImageList_admin
        '
        Me.ImageList_admin.ImageStream = CType(resources.GetObject("ImageList_admin.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_admin.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_admin.Images.SetKeyName(0, "admin1.png")
        Me.ImageList_admin.Images.SetKeyName(1, "admin.png")
        '
        'Lab_Report_bt
        '
        Me.Lab_Report_bt.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_Report_bt, "Lab_Report_bt")
        Me.Lab_Report_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Report_bt.ImageList = Me.ImageList_report
        Me.Lab_Report_bt.Name = "Lab_Report_bt"
        '
        'ImageList_report
        '
        Me.ImageList_report.ImageStream = CType(resources.GetObject("ImageList_report.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_report.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_report.Images.SetKeyName(0, "report1.png")
        Me.ImageList_report.Images.SetKeyName(1, "report.png")
        '
        'Lab_help_bt
        '
        Me.Lab_help_bt.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_help_bt, "Lab_help_bt")
        Me.Lab_help_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_help_bt.ImageList = Me.ImageList_help
        Me.Lab_help_bt.Name = "Lab_help_bt"
        '
        'ImageList_help
        '
        Me.ImageList_help.ImageStream = CType(resources.GetObject("ImageList_help.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_help.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_help.Images.SetKeyName(0, "help1.png")
        Me.ImageList_help.Images.SetKeyName(1, "help.png")
        '
        'Lab_exit_bt
        '
        Me.Lab_exit_bt.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_exit_bt, "Lab_exit_bt")
        Me.Lab_exit_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_exit_bt.ImageList = Me.ImageList_exit
        Me.Lab_exit_bt.Name = "Lab_exit_bt"
        '
        'ImageList_exit
        '
        Me.ImageList_exit.ImageStream = CType(resources.GetObject("ImageList_exit.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList_exit.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList_exit.Images.SetKeyName(0, "exit1.png")
        Me.ImageList_exit.Images.SetKeyName(1, "exit.png")
        '
        'Lab_Name
        '
        Me.Lab_Name.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Lab_Name, "Lab_Name")
        Me.Lab_Name.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Name.Name = "Lab_Name"
        '
        'Label_bt1
        '
        Me.Label_bt1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_bt1, "Label_bt1")
        Me.Label_bt1.ForeColor = System.Drawing.Color.White
        Me.Label_bt1.ImageList = Me.ImageList1
        Me.Label_bt1.Name = "Label_bt1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "검사추이 & 목표 성과도 & 통계1.png")
        Me.ImageList1.Images.SetKeyName(1, "검사추이 & 목표 성과도 & 통계.png")
        '
        'Label_bt2
        '
        Me.Label_bt2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_bt2, "Label_bt2")
        Me.Label_bt2.ForeColor = System.Drawing.Color.White
        Me.Label_bt2.ImageList = Me.ImageList1
        Me.Label_bt2.Name = "Label_bt2"
        '
        'Label_select
        '
        Me.Label_select.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        resources.ApplyResources(Me.Label_select, "Label_select")
        Me.Label_select.Name = "Label_select"
        '
        'DTP_Upper
        '
        resources.ApplyResources(Me.DTP_Upper, "DTP_Upper")
        Me.DTP_Upper.Name = "DTP_Upper"
        Me.DTP_Upper.Value = New Date(2012, 11, 18, 0, 0, 0, 0)
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Name = "Label14"
        '
        'DTP_Lower
        '
        resources.ApplyResources(Me.DTP_Lower, "DTP_Lower")
        Me.DTP_Lower.Name = "DTP_Lower"
        Me.DTP_Lower.Value = New Date(2012, 11, 10, 0, 0, 0, 0)
        '
        'Cmb_Date_Inter
        '
        Me.Cmb_Date_Inter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Date_Inter.FormattingEnabled = True
        resources.ApplyResources(Me.Cmb_Date_Inter, "Cmb_Date_Inter")
        Me.Cmb_Date_Inter.Name = "Cmb_Date_Inter"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Name = "Label2"
        '
        'Label_Sub_Title
        '
        Me.Label_Sub_Title.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label_Sub_Title, "Label_Sub_Title")
        Me.Label_Sub_Title.ForeColor = System.Drawing.Color.White
        Me.Label_Sub_Title.Name = "Label_Sub_Title"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.FpSpread2)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Name = "Label1"
        '
        'FpSpread2
        '
        resources.ApplyResources(Me.FpSpread2, "FpSpread2")
        Me.FpSpread2.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread2.Name = "FpSpread2"
        NamedStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle6.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle6.Renderer = EnhancedColumnHeaderRenderer2
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle8.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle8.Renderer = EnhancedColumnHeaderRenderer1
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle9.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle9.Renderer = EnhancedRowHeaderRenderer18
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        NamedStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle10.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle10.Renderer = EnhancedCornerRenderer1
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.BackColor = System.Drawing.SystemColors.Window
        NamedStyle7.CellType = GeneralCellType2
        NamedStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle7.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle7.Renderer = GeneralCellType2
        Me.FpSpread2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle6, NamedStyle8, NamedStyle9, NamedStyle10, NamedStyle7})
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        SpreadSkin2.ColumnFooterDefaultStyle = NamedStyle8
        SpreadSkin2.ColumnHeaderDefaultStyle = NamedStyle6
        SpreadSkin2.CornerDefaultStyle = NamedStyle10
        SpreadSkin2.DefaultStyle = NamedStyle7
        EnhancedInterfaceRenderer1.GrayAreaColor = System.Drawing.Color.Transparent
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        SpreadSkin2.InterfaceRenderer = EnhancedInterfaceRenderer1
        SpreadSkin2.Name = "CustomSkin1"
        SpreadSkin2.RowHeaderDefaultStyle = NamedStyle9
        SpreadSkin2.ScrollBarRenderer = EnhancedScrollBarRenderer1
        SpreadSkin2.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer()
        Me.FpSpread2.Skin = SpreadSkin2
        Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 6
        Me.SheetView1.RowCount = 5
        Me.SheetView1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.SheetView1.ColumnFooter.Columns.Default.Width = 100.0!
        Me.SheetView1.ColumnHeader.Visible = False
        Me.SheetView1.Columns.Default.Width = 100.0!
        Me.SheetView1.Columns.Get(0).Width = 162.0!
        Me.SheetView1.Columns.Get(1).Width = 162.0!
        Me.SheetView1.Columns.Get(2).Width = 162.0!
        Me.SheetView1.Columns.Get(3).Width = 162.0!
        Me.SheetView1.Columns.Get(4).Width = 162.0!
        Me.SheetView1.Columns.Get(5).Width = 162.0!
        Me.SheetView1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.SheetView1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SheetView1.PrintInfo.ShowColumnHeader = FarPoint.Win.Spread.PrintHeader.Show
        Me.SheetView1.PrintInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Show
        Me.SheetView1.RowHeader.Columns.Default.Resizable = False
        Me.SheetView1.RowHeader.Visible = False
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpSpread1
        '
        resources.ApplyResources(Me.FpSpread1, "FpSpread1")
        Me.FpSpread1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread1.HorizontalScrollBar.Name = ""
        EnhancedScrollBarRenderer2.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer2.ButtonBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer2.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer2.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer2.ButtonHoveredBorderColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer2.ButtonSelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer2.ButtonSelectedBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer2.TrackBarBackgroundColor = System.Drawing.Color.LightGray
        EnhancedScrollBarRenderer2.TrackBarSelectedBackgroundColor = System.Drawing.Color.DarkGray
        Me.FpSpread1.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.FpSpread1.HorizontalScrollBar.TabIndex = CType(resources.GetObject("resource.TabIndex"), Integer)
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread1.Name = "FpSpread1"
        NamedStyle2.BackColor = System.Drawing.Color.Black
        NamedStyle2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        NamedStyle2.ForeColor = System.Drawing.Color.White
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle2.Locked = False
        NamedStyle2.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.Color.Black
        NamedStyle3.ForeColor = System.Drawing.Color.White
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.Locked = False
        NamedStyle3.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle3.Renderer = GeneralCellType1
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.DimGray
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle4.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle4.Renderer = EnhancedRowHeaderRenderer16
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.DimGray
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle5.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedCornerRenderer2.ActiveBackgroundColor = System.Drawing.Color.LightGray
        EnhancedCornerRenderer2.GridLineColor = System.Drawing.Color.Empty
        EnhancedCornerRenderer2.NormalBackgroundColor = System.Drawing.Color.DarkGray
        NamedStyle5.Renderer = EnhancedCornerRenderer2
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle1.BackColor = System.Drawing.Color.White
        NamedStyle1.CellType = GeneralCellType3
        NamedStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle1.Locked = False
        NamedStyle1.NoteIndicatorColor = System.Drawing.Color.Red
        NamedStyle1.Renderer = GeneralCellType3
        Me.FpSpread1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle1})
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle3
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle2
        SpreadSkin1.CornerDefaultStyle = NamedStyle5
        SpreadSkin1.DefaultStyle = NamedStyle1
        SpreadSkin1.FocusRenderer = EnhancedFocusIndicatorRenderer1
        EnhancedInterfaceRenderer2.ArrowColorEnabled = System.Drawing.Color.Black
        EnhancedInterfaceRenderer2.GrayAreaColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.RangeGroupBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.RangeGroupButtonBorderColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer2.ScrollBoxBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.SheetTabBorderColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer2.SheetTabLowerActiveColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.SheetTabLowerNormalColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer2.SheetTabUpperActiveColor = System.Drawing.Color.White
        EnhancedInterfaceRenderer2.SheetTabUpperNormalColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer2.SplitBarBackgroundColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer2.SplitBarDarkColor = System.Drawing.Color.DimGray
        EnhancedInterfaceRenderer2.SplitBarLightColor = System.Drawing.Color.Gainsboro
        EnhancedInterfaceRenderer2.SplitBoxBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer2.SplitBoxBorderColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer2.TabStripBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.TabStripButtonBorderColor = System.Drawing.Color.White
        EnhancedInterfaceRenderer2.TabStripButtonFlatStyle = System.Windows.Forms.FlatStyle.Flat
        EnhancedInterfaceRenderer2.TabStripButtonLowerActiveColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer2.TabStripButtonLowerNormalColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer2.TabStripButtonLowerPressedColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.TabStripButtonUpperActiveColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.TabStripButtonUpperNormalColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer2.TabStripButtonUpperPressedColor = System.Drawing.Color.DarkGray
        SpreadSkin1.InterfaceRenderer = EnhancedInterfaceRenderer2
        SpreadSkin1.Name = "CustomSkin1"
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle4
        EnhancedScrollBarRenderer4.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer4.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer4.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer4.ButtonBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer4.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer4.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer4.ButtonHoveredBorderColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer4.ButtonSelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer4.ButtonSelectedBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer4.TrackBarBackgroundColor = System.Drawing.Color.LightGray
        EnhancedScrollBarRenderer4.TrackBarSelectedBackgroundColor = System.Drawing.Color.DarkGray
        SpreadSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer4
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.GradientSelectionRenderer(System.Drawing.Color.DarkGray, System.Drawing.Color.DarkGray, System.Drawing.Drawing2D.LinearGradientMode.Horizontal, 80)
        Me.FpSpread1.Skin = SpreadSkin1
        Me.FpSpread1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread1.VerticalScrollBar.Name = ""
        EnhancedScrollBarRenderer3.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer3.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer3.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer3.ButtonBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer3.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer3.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer3.ButtonHoveredBorderColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer3.ButtonSelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer3.ButtonSelectedBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer3.TrackBarBackgroundColor = System.Drawing.Color.LightGray
        EnhancedScrollBarRenderer3.TrackBarSelectedBackgroundColor = System.Drawing.Color.DarkGray
        Me.FpSpread1.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.FpSpread1.VerticalScrollBar.TabIndex = CType(resources.GetObject("resource.TabIndex1"), Integer)
        Me.FpSpread1.SetActiveViewport(0, -1, -1)
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread1_Sheet1.ColumnCount = 9
        Me.FpSpread1_Sheet1.ColumnHeader.RowCount = 2
        Me.FpSpread1_Sheet1.RowCount = 0
        Me.FpSpread1_Sheet1.ActiveColumnIndex = -1
        Me.FpSpread1_Sheet1.ActiveRowIndex = -1
        Me.FpSpread1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.Parent = "Style2"
        Me.FpSpread1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerGrayscale"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Weekday"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Date"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).ColumnSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Breakfast (09:00)"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Lunch (12:00)"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Dinner (18:00)"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Night"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Before a Meal"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "2 Hrs After a Meal"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).Value = "Before a Meal"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).Value = "2 Hrs After a Meal"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 6).Value = "Before a Meal"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 7).Value = "2 Hrs After a Meal"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(1, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "Style1"
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Get(1).Height = 30.0!
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 80.0!
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 80.0!
        Me.FpSpread1_Sheet1.Columns.Get(2).Label = "Before a Meal"
        Me.FpSpread1_Sheet1.Columns.Get(2).Width = 100.0!
        Me.FpSpread1_Sheet1.Columns.Get(3).Label = "2 Hrs After a Meal"
        Me.FpSpread1_Sheet1.Columns.Get(3).Width = 100.0!
        Me.FpSpread1_Sheet1.Columns.Get(4).Label = "Before a Meal"
        Me.FpSpread1_Sheet1.Columns.Get(4).Width = 100.0!
        Me.FpSpread1_Sheet1.Columns.Get(5).Label = "2 Hrs After a Meal"
        Me.FpSpread1_Sheet1.Columns.Get(5).Width = 100.0!
        Me.FpSpread1_Sheet1.Columns.Get(6).Label = "Before a Meal"
        Me.FpSpread1_Sheet1.Columns.Get(6).Width = 100.0!
        Me.FpSpread1_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.FpSpread1_Sheet1.Columns.Get(7).Label = "2 Hrs After a Meal"
        Me.FpSpread1_Sheet1.Columns.Get(7).Width = 100.0!
        Me.FpSpread1_Sheet1.Columns.Get(8).Width = 80.0!
        Me.FpSpread1_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.DefaultStyle.Parent = "DataAreaGrayscale"
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderGrayscale"
        Me.FpSpread1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.RowHeader.Visible = False
        Me.FpSpread1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.SheetCornerStyle.Parent = "CornerGrayscale"
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Timer1
        '
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.FpSpread1)
        Me.Panel1.Controls.Add(Me.Panel7)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "001.png")
        Me.ImageList2.Images.SetKeyName(1, "002.png")
        Me.ImageList2.Images.SetKeyName(2, "003.png")
        '
        'PrintDocument1
        '
        '
        'Timer2
        '
        '
        'Form_meals
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label_Sub_Title)
        Me.Controls.Add(Me.DTP_Upper)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.DTP_Lower)
        Me.Controls.Add(Me.Cmb_Date_Inter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_select)
        Me.Controls.Add(Me.Lab_Name)
        Me.Controls.Add(Me.Lab_exit_bt)
        Me.Controls.Add(Me.Lab_help_bt)
        Me.Controls.Add(Me.Lab_Report_bt)
        Me.Controls.Add(Me.Lab_admin_bt)
        Me.Controls.Add(Me.Label_bt2)
        Me.Controls.Add(Me.Label_bt1)
        Me.Controls.Add(Me.Lab_Summ)
        Me.Controls.Add(Me.Lab_manual)
        Me.Controls.Add(Me.Lab_infor)
        Me.Controls.Add(Me.Lab_Pinter)
        Me.Controls.Add(Me.Label_chart)
        Me.Controls.Add(Me.Lab_table)
        Me.MinimizeBox = False
        Me.Name = "Form_meals"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ImageList_Table As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_graph As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_menu As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_menu1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_menu2 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_menu3 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_admin As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_report As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_help As System.Windows.Forms.ImageList
    Friend WithEvents ImageList_exit As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Label_select As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
