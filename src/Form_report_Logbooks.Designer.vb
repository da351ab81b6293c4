<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_report_Logbooks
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
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer4 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer5 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer6 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer8 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer9 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer10 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer11 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer12 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer13 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer14 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer15 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer16 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedColumnHeaderRenderer
        Dim EnhancedRowHeaderRenderer18 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer17 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer19 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim EnhancedRowHeaderRenderer20 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_report_Logbooks))
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim Style1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style1")
        Dim Style2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Style2")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim RowHeaderGrayscale As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderGrayscale")
        Dim CornerGrayscale As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerGrayscale")
        Dim EnhancedCornerRenderer1 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim DataAreaGrayscale As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaGrayscale")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim CustomSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin
        Dim EnhancedInterfaceRenderer1 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim CultureInfo1 As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ko-KR", False)
        Dim ColumnHeaderEnhanced As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderEnhanced")
        Dim ColumnFooterEnhanced As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterEnhanced")
        Dim RowHeaderEnhanced As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderEnhanced")
        Dim CornerEnhanced As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerEnhanced")
        Dim EnhancedCornerRenderer2 As FarPoint.Win.Spread.CellType.EnhancedCornerRenderer = New FarPoint.Win.Spread.CellType.EnhancedCornerRenderer
        Dim DataAreaDefault As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim CustomSkin2 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin
        Dim EnhancedInterfaceRenderer2 As FarPoint.Win.Spread.EnhancedInterfaceRenderer = New FarPoint.Win.Spread.EnhancedInterfaceRenderer
        Dim EnhancedScrollBarRenderer5 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Me.Lab_table = New System.Windows.Forms.Label
        Me.ImageList_Table = New System.Windows.Forms.ImageList(Me.components)
        Me.Label_chart = New System.Windows.Forms.Label
        Me.ImageList_graph = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Pinter = New System.Windows.Forms.Label
        Me.ImageList_menu = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_infor = New System.Windows.Forms.Label
        Me.ImageList_menu1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_manual = New System.Windows.Forms.Label
        Me.ImageList_menu2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Summ = New System.Windows.Forms.Label
        Me.ImageList_menu3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_admin_bt = New System.Windows.Forms.Label
        Me.ImageList_admin = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Report_bt = New System.Windows.Forms.Label
        Me.ImageList_report = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_help_bt = New System.Windows.Forms.Label
        Me.ImageList_help = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_exit_bt = New System.Windows.Forms.Label
        Me.ImageList_exit = New System.Windows.Forms.ImageList(Me.components)
        Me.Lab_Name = New System.Windows.Forms.Label
        Me.Label_bt1 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label_bt2 = New System.Windows.Forms.Label
        Me.Label_select = New System.Windows.Forms.Label
        Me.DTP_Upper = New System.Windows.Forms.DateTimePicker
        Me.Label14 = New System.Windows.Forms.Label
        Me.DTP_Lower = New System.Windows.Forms.DateTimePicker
        Me.Cmb_Date_Inter = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label_Sub_Title = New System.Windows.Forms.Label
        Me.FpSpread1 = New FarPoint.Win.Spread.FpSpread
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer2
        '
        EnhancedRowHeaderRenderer2.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer2.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer2.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer2.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer3
        '
        EnhancedRowHeaderRenderer3.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer3.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer3.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer4
        '
        EnhancedRowHeaderRenderer4.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer4.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer4.Name = "EnhancedRowHeaderRenderer4"
        EnhancedRowHeaderRenderer4.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer4.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer4.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer4.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer4.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer5
        '
        EnhancedRowHeaderRenderer5.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.Name = "EnhancedRowHeaderRenderer5"
        EnhancedRowHeaderRenderer5.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer5.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer5.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer5.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer6
        '
        EnhancedRowHeaderRenderer6.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer6.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer6.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer6.Name = "EnhancedRowHeaderRenderer6"
        EnhancedRowHeaderRenderer6.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer6.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer6.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer6.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer6.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer7
        '
        EnhancedRowHeaderRenderer7.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.Name = "EnhancedRowHeaderRenderer7"
        EnhancedRowHeaderRenderer7.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer7.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer7.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer7.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer8
        '
        EnhancedRowHeaderRenderer8.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.Name = "EnhancedRowHeaderRenderer8"
        EnhancedRowHeaderRenderer8.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer8.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer8.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer8.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer9
        '
        EnhancedRowHeaderRenderer9.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer9.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer9.Name = "EnhancedRowHeaderRenderer9"
        EnhancedRowHeaderRenderer9.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer9.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer9.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer9.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer9.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer10
        '
        EnhancedRowHeaderRenderer10.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.Name = "EnhancedRowHeaderRenderer10"
        EnhancedRowHeaderRenderer10.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer10.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer10.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer10.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer11
        '
        EnhancedRowHeaderRenderer11.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer11.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer11.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer11.Name = "EnhancedRowHeaderRenderer11"
        EnhancedRowHeaderRenderer11.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer11.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer11.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer11.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer11.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer12
        '
        EnhancedRowHeaderRenderer12.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.Name = "EnhancedRowHeaderRenderer12"
        EnhancedRowHeaderRenderer12.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer12.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer12.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer12.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer13
        '
        EnhancedRowHeaderRenderer13.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer13.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer13.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer13.Name = "EnhancedRowHeaderRenderer13"
        EnhancedRowHeaderRenderer13.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer13.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer13.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer13.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer13.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer14
        '
        EnhancedRowHeaderRenderer14.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.Name = "EnhancedRowHeaderRenderer14"
        EnhancedRowHeaderRenderer14.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer14.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer14.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer14.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer15
        '
        EnhancedRowHeaderRenderer15.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer15.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer15.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer15.Name = "EnhancedRowHeaderRenderer15"
        EnhancedRowHeaderRenderer15.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer15.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer15.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer15.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer15.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer16
        '
        EnhancedRowHeaderRenderer16.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.Name = "EnhancedRowHeaderRenderer16"
        EnhancedRowHeaderRenderer16.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer16.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer16.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer16.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer2
        '
        EnhancedColumnHeaderRenderer2.Name = "EnhancedColumnHeaderRenderer2"
        EnhancedColumnHeaderRenderer2.TextRotationAngle = 0
        '
        'EnhancedColumnHeaderRenderer1
        '
        EnhancedColumnHeaderRenderer1.Name = "EnhancedColumnHeaderRenderer1"
        EnhancedColumnHeaderRenderer1.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer18
        '
        EnhancedRowHeaderRenderer18.Name = "EnhancedRowHeaderRenderer18"
        EnhancedRowHeaderRenderer18.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer17
        '
        EnhancedRowHeaderRenderer17.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer17.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer17.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer17.Name = "EnhancedRowHeaderRenderer17"
        EnhancedRowHeaderRenderer17.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer17.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer17.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer17.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer17.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer19
        '
        EnhancedRowHeaderRenderer19.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer19.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer19.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer19.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer19.Name = "EnhancedRowHeaderRenderer19"
        EnhancedRowHeaderRenderer19.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer19.RightToLeft = System.Windows.Forms.RightToLeft.No
        EnhancedRowHeaderRenderer19.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer19.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer19.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer19.TextRotationAngle = 0
        '
        'EnhancedRowHeaderRenderer20
        '
        EnhancedRowHeaderRenderer20.ActiveBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer20.Name = "EnhancedRowHeaderRenderer20"
        EnhancedRowHeaderRenderer20.NormalGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer20.SelectedActiveBackgroundColor = System.Drawing.Color.White
        EnhancedRowHeaderRenderer20.SelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedRowHeaderRenderer20.SelectedGridLineColor = System.Drawing.Color.DarkGray
        EnhancedRowHeaderRenderer20.TextRotationAngle = 0
        '
        'Lab_table
        '
        Me.Lab_table.BackColor = System.Drawing.Color.Transparent
        Me.Lab_table.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_table.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_table.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_table.ImageIndex = 0
        Me.Lab_table.ImageList = Me.ImageList_Table
        Me.Lab_table.Location = New System.Drawing.Point(33, 134)
        Me.Lab_table.Name = "Lab_table"
        Me.Lab_table.Size = New System.Drawing.Size(85, 85)
        Me.Lab_table.TabIndex = 1
        Me.Lab_table.Text = "Table"
        Me.Lab_table.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Label_chart.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_chart.ForeColor = System.Drawing.Color.DimGray
        Me.Label_chart.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_chart.ImageIndex = 1
        Me.Label_chart.ImageList = Me.ImageList_graph
        Me.Label_chart.Location = New System.Drawing.Point(154, 129)
        Me.Label_chart.Name = "Label_chart"
        Me.Label_chart.Size = New System.Drawing.Size(90, 90)
        Me.Label_chart.TabIndex = 2
        Me.Label_chart.Text = "Chart"
        Me.Label_chart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_Pinter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Pinter.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Pinter.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_Pinter.ImageIndex = 1
        Me.Lab_Pinter.ImageList = Me.ImageList_menu
        Me.Lab_Pinter.Location = New System.Drawing.Point(619, 110)
        Me.Lab_Pinter.Name = "Lab_Pinter"
        Me.Lab_Pinter.Size = New System.Drawing.Size(99, 114)
        Me.Lab_Pinter.TabIndex = 3
        Me.Lab_Pinter.Text = "Print"
        Me.Lab_Pinter.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_infor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_infor.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_infor.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_infor.ImageIndex = 1
        Me.Lab_infor.ImageList = Me.ImageList_menu1
        Me.Lab_infor.Location = New System.Drawing.Point(718, 110)
        Me.Lab_infor.Name = "Lab_infor"
        Me.Lab_infor.Size = New System.Drawing.Size(104, 114)
        Me.Lab_infor.TabIndex = 4
        Me.Lab_infor.Text = "Information"
        Me.Lab_infor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_manual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_manual.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_manual.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_manual.ImageIndex = 1
        Me.Lab_manual.ImageList = Me.ImageList_menu2
        Me.Lab_manual.Location = New System.Drawing.Point(822, 110)
        Me.Lab_manual.Name = "Lab_manual"
        Me.Lab_manual.Size = New System.Drawing.Size(104, 114)
        Me.Lab_manual.TabIndex = 5
        Me.Lab_manual.Text = "Manual"
        Me.Lab_manual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_Summ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Summ.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Summ.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_Summ.ImageIndex = 1
        Me.Lab_Summ.ImageList = Me.ImageList_menu3
        Me.Lab_Summ.Location = New System.Drawing.Point(928, 110)
        Me.Lab_Summ.Name = "Lab_Summ"
        Me.Lab_Summ.Size = New System.Drawing.Size(107, 114)
        Me.Lab_Summ.TabIndex = 6
        Me.Lab_Summ.Text = "Summary"
        Me.Lab_Summ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_admin_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_admin_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_admin_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_admin_bt.ImageIndex = 1
        Me.Lab_admin_bt.ImageList = Me.ImageList_admin
        Me.Lab_admin_bt.Location = New System.Drawing.Point(334, 655)
        Me.Lab_admin_bt.Name = "Lab_admin_bt"
        Me.Lab_admin_bt.Size = New System.Drawing.Size(79, 85)
        Me.Lab_admin_bt.TabIndex = 9
        Me.Lab_admin_bt.Text = "Admin"
        Me.Lab_admin_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_Report_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Report_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Report_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_Report_bt.ImageIndex = 1
        Me.Lab_Report_bt.ImageList = Me.ImageList_report
        Me.Lab_Report_bt.Location = New System.Drawing.Point(446, 651)
        Me.Lab_Report_bt.Name = "Lab_Report_bt"
        Me.Lab_Report_bt.Size = New System.Drawing.Size(87, 88)
        Me.Lab_Report_bt.TabIndex = 10
        Me.Lab_Report_bt.Text = "Report"
        Me.Lab_Report_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_help_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_help_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_help_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_help_bt.ImageIndex = 1
        Me.Lab_help_bt.ImageList = Me.ImageList_help
        Me.Lab_help_bt.Location = New System.Drawing.Point(553, 651)
        Me.Lab_help_bt.Name = "Lab_help_bt"
        Me.Lab_help_bt.Size = New System.Drawing.Size(87, 88)
        Me.Lab_help_bt.TabIndex = 11
        Me.Lab_help_bt.Text = "Help"
        Me.Lab_help_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        Me.Lab_exit_bt.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_exit_bt.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_exit_bt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lab_exit_bt.ImageIndex = 1
        Me.Lab_exit_bt.ImageList = Me.ImageList_exit
        Me.Lab_exit_bt.Location = New System.Drawing.Point(646, 655)
        Me.Lab_exit_bt.Name = "Lab_exit_bt"
        Me.Lab_exit_bt.Size = New System.Drawing.Size(87, 88)
        Me.Lab_exit_bt.TabIndex = 12
        Me.Lab_exit_bt.Text = "Exit"
        Me.Lab_exit_bt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lab_exit_bt.Visible = False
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
        Me.Lab_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lab_Name.ForeColor = System.Drawing.Color.DimGray
        Me.Lab_Name.Location = New System.Drawing.Point(280, 200)
        Me.Lab_Name.Name = "Lab_Name"
        Me.Lab_Name.Size = New System.Drawing.Size(300, 18)
        Me.Lab_Name.TabIndex = 37
        Me.Lab_Name.Text = "(Velnonia_Male) 1976/01/01"
        Me.Lab_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_bt1
        '
        Me.Label_bt1.BackColor = System.Drawing.Color.Transparent
        Me.Label_bt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_bt1.ForeColor = System.Drawing.Color.White
        Me.Label_bt1.ImageIndex = 1
        Me.Label_bt1.ImageList = Me.ImageList1
        Me.Label_bt1.Location = New System.Drawing.Point(38, 239)
        Me.Label_bt1.Name = "Label_bt1"
        Me.Label_bt1.Size = New System.Drawing.Size(135, 44)
        Me.Label_bt1.TabIndex = 7
        Me.Label_bt1.Text = "Meal Block"
        Me.Label_bt1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Label_bt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_bt2.ForeColor = System.Drawing.Color.White
        Me.Label_bt2.ImageIndex = 1
        Me.Label_bt2.ImageList = Me.ImageList1
        Me.Label_bt2.Location = New System.Drawing.Point(216, 239)
        Me.Label_bt2.Name = "Label_bt2"
        Me.Label_bt2.Size = New System.Drawing.Size(134, 44)
        Me.Label_bt2.TabIndex = 8
        Me.Label_bt2.Text = "Log Book"
        Me.Label_bt2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_select
        '
        Me.Label_select.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_select.Location = New System.Drawing.Point(17, 226)
        Me.Label_select.Name = "Label_select"
        Me.Label_select.Size = New System.Drawing.Size(120, 7)
        Me.Label_select.TabIndex = 38
        '
        'DTP_Upper
        '
        Me.DTP_Upper.Location = New System.Drawing.Point(826, 255)
        Me.DTP_Upper.Name = "DTP_Upper"
        Me.DTP_Upper.Size = New System.Drawing.Size(210, 21)
        Me.DTP_Upper.TabIndex = 44
        Me.DTP_Upper.Value = New Date(2012, 11, 18, 0, 0, 0, 0)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(802, 256)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 18)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "~"
        '
        'DTP_Lower
        '
        Me.DTP_Lower.Location = New System.Drawing.Point(585, 255)
        Me.DTP_Lower.Name = "DTP_Lower"
        Me.DTP_Lower.Size = New System.Drawing.Size(211, 21)
        Me.DTP_Lower.TabIndex = 42
        Me.DTP_Lower.Value = New Date(2012, 11, 10, 0, 0, 0, 0)
        '
        'Cmb_Date_Inter
        '
        Me.Cmb_Date_Inter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Date_Inter.FormattingEnabled = True
        Me.Cmb_Date_Inter.Location = New System.Drawing.Point(445, 255)
        Me.Cmb_Date_Inter.Name = "Cmb_Date_Inter"
        Me.Cmb_Date_Inter.Size = New System.Drawing.Size(135, 23)
        Me.Cmb_Date_Inter.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(363, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 18)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Period"
        '
        'Label_Sub_Title
        '
        Me.Label_Sub_Title.BackColor = System.Drawing.Color.Transparent
        Me.Label_Sub_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Sub_Title.ForeColor = System.Drawing.Color.White
        Me.Label_Sub_Title.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_Sub_Title.Location = New System.Drawing.Point(692, 66)
        Me.Label_Sub_Title.Name = "Label_Sub_Title"
        Me.Label_Sub_Title.Size = New System.Drawing.Size(376, 22)
        Me.Label_Sub_Title.TabIndex = 45
        Me.Label_Sub_Title.Text = "Diabetes Management Software"
        Me.Label_Sub_Title.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FpSpread1
        '
        Me.FpSpread1.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, 11/18/2009"
        Me.FpSpread1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FpSpread1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread1.HorizontalScrollBar.Name = ""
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
        Me.FpSpread1.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.FpSpread1.HorizontalScrollBar.TabIndex = 34
        Me.FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread1.Location = New System.Drawing.Point(0, 0)
        Me.FpSpread1.Name = "FpSpread1"
        Style1.BackColor = System.Drawing.Color.Black
        Style1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Style1.ForeColor = System.Drawing.Color.White
        Style1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Style1.Locked = False
        Style1.NoteIndicatorColor = System.Drawing.Color.Red
        Style1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Style2.BackColor = System.Drawing.Color.Black
        Style2.ForeColor = System.Drawing.Color.White
        Style2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Style2.Locked = False
        Style2.NoteIndicatorColor = System.Drawing.Color.Red
        Style2.Renderer = GeneralCellType1
        Style2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        RowHeaderGrayscale.BackColor = System.Drawing.Color.DimGray
        RowHeaderGrayscale.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderGrayscale.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        RowHeaderGrayscale.NoteIndicatorColor = System.Drawing.Color.Red
        RowHeaderGrayscale.Renderer = EnhancedRowHeaderRenderer20
        RowHeaderGrayscale.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CornerGrayscale.BackColor = System.Drawing.Color.DimGray
        CornerGrayscale.ForeColor = System.Drawing.SystemColors.ControlText
        CornerGrayscale.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CornerGrayscale.NoteIndicatorColor = System.Drawing.Color.Red
        EnhancedCornerRenderer1.ActiveBackgroundColor = System.Drawing.Color.LightGray
        EnhancedCornerRenderer1.GridLineColor = System.Drawing.Color.Empty
        EnhancedCornerRenderer1.NormalBackgroundColor = System.Drawing.Color.DarkGray
        CornerGrayscale.Renderer = EnhancedCornerRenderer1
        CornerGrayscale.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DataAreaGrayscale.BackColor = System.Drawing.Color.White
        DataAreaGrayscale.CellType = GeneralCellType2
        DataAreaGrayscale.ForeColor = System.Drawing.SystemColors.WindowText
        DataAreaGrayscale.Locked = False
        DataAreaGrayscale.NoteIndicatorColor = System.Drawing.Color.Red
        DataAreaGrayscale.Renderer = GeneralCellType2
        Me.FpSpread1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {Style1, Style2, RowHeaderGrayscale, CornerGrayscale, DataAreaGrayscale})
        Me.FpSpread1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.FpSpread1.Size = New System.Drawing.Size(1013, 312)
        CustomSkin1.ColumnFooterDefaultStyle = Style2
        CustomSkin1.ColumnHeaderDefaultStyle = Style1
        CustomSkin1.CornerDefaultStyle = CornerGrayscale
        CustomSkin1.DefaultStyle = DataAreaGrayscale
        EnhancedInterfaceRenderer1.ArrowColorEnabled = System.Drawing.Color.Black
        EnhancedInterfaceRenderer1.GrayAreaColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.RangeGroupBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.RangeGroupButtonBorderColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.ScrollBoxBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.SheetTabBorderColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.SheetTabLowerActiveColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.SheetTabLowerNormalColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.SheetTabUpperActiveColor = System.Drawing.Color.White
        EnhancedInterfaceRenderer1.SheetTabUpperNormalColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.SplitBarBackgroundColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.SplitBarDarkColor = System.Drawing.Color.DimGray
        EnhancedInterfaceRenderer1.SplitBarLightColor = System.Drawing.Color.Gainsboro
        EnhancedInterfaceRenderer1.SplitBoxBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.SplitBoxBorderColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.TabStripBackgroundColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonBorderColor = System.Drawing.Color.White
        EnhancedInterfaceRenderer1.TabStripButtonFlatStyle = System.Windows.Forms.FlatStyle.Flat
        EnhancedInterfaceRenderer1.TabStripButtonLowerActiveColor = System.Drawing.Color.Gray
        EnhancedInterfaceRenderer1.TabStripButtonLowerNormalColor = System.Drawing.Color.DarkGray
        EnhancedInterfaceRenderer1.TabStripButtonLowerPressedColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonUpperActiveColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonUpperNormalColor = System.Drawing.Color.LightGray
        EnhancedInterfaceRenderer1.TabStripButtonUpperPressedColor = System.Drawing.Color.DarkGray
        CustomSkin1.InterfaceRenderer = EnhancedInterfaceRenderer1
        CustomSkin1.Name = "CustomSkin1"
        CustomSkin1.RowHeaderDefaultStyle = RowHeaderGrayscale
        EnhancedScrollBarRenderer1.ArrowColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ArrowHoveredColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ArrowSelectedColor = System.Drawing.Color.Black
        EnhancedScrollBarRenderer1.ButtonBackgroundColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer1.ButtonBorderColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer1.ButtonHoveredBackgroundColor = System.Drawing.Color.DarkGray
        EnhancedScrollBarRenderer1.ButtonHoveredBorderColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer1.ButtonSelectedBackgroundColor = System.Drawing.Color.Silver
        EnhancedScrollBarRenderer1.ButtonSelectedBorderColor = System.Drawing.Color.DimGray
        EnhancedScrollBarRenderer1.TrackBarBackgroundColor = System.Drawing.Color.LightGray
        EnhancedScrollBarRenderer1.TrackBarSelectedBackgroundColor = System.Drawing.Color.DarkGray
        CustomSkin1.ScrollBarRenderer = EnhancedScrollBarRenderer1
        CustomSkin1.SelectionRenderer = New FarPoint.Win.Spread.GradientSelectionRenderer(System.Drawing.Color.DarkGray, System.Drawing.Color.DarkGray, System.Drawing.Drawing2D.LinearGradientMode.Horizontal, 80)
        Me.FpSpread1.Skin = CustomSkin1
        Me.FpSpread1.TabIndex = 48
        Me.FpSpread1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread1.VerticalScrollBar.Name = ""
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
        Me.FpSpread1.VerticalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.FpSpread1.VerticalScrollBar.TabIndex = 35
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        '
        'Formulas and custom names must be loaded with R1C1 reference style
        '
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread1_Sheet1.ColumnCount = 6
        Me.FpSpread1_Sheet1.RowCount = 20
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 1).Value = "12:47"
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).ForeColor = System.Drawing.Color.Black
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).Value = "117"
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(0, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(1, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(1, 1).Value = "12:40"
        Me.FpSpread1_Sheet1.Cells.Get(1, 2).ForeColor = System.Drawing.Color.Black
        Me.FpSpread1_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(1, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(1, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(1, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(1, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(1, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(1, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(1, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(1, 2).Value = "110"
        Me.FpSpread1_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(1, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(1, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(2, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(2, 1).Value = "12:39"
        Me.FpSpread1_Sheet1.Cells.Get(2, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(2, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(2, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(2, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(2, 2).Value = "308"
        Me.FpSpread1_Sheet1.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(2, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(2, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(2, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(2, 5).Value = "no drug, stress"
        Me.FpSpread1_Sheet1.Cells.Get(3, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(3, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(3, 1).Value = "08:25"
        Me.FpSpread1_Sheet1.Cells.Get(3, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(3, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(3, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(3, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(3, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(3, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(3, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(3, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(3, 2).Value = "157"
        Me.FpSpread1_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(3, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(3, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(3, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(4, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(4, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(4, 1).Value = "08:22"
        Me.FpSpread1_Sheet1.Cells.Get(4, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(4, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(4, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(4, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(4, 2).Value = "146"
        Me.FpSpread1_Sheet1.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(4, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(4, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(4, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(5, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(5, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(5, 1).Value = "08:22"
        Me.FpSpread1_Sheet1.Cells.Get(5, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(5, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(5, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(5, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(5, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(5, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(5, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(5, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(5, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(5, 2).Value = "144"
        Me.FpSpread1_Sheet1.Cells.Get(5, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(5, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(5, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(5, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(6, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(6, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(6, 1).Value = "08:21"
        Me.FpSpread1_Sheet1.Cells.Get(6, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(6, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(6, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(6, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(6, 2).Value = "184"
        Me.FpSpread1_Sheet1.Cells.Get(6, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(6, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(6, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(6, 4).Value = "Manual"
        Me.FpSpread1_Sheet1.Cells.Get(7, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(7, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(7, 1).Value = "08:17"
        Me.FpSpread1_Sheet1.Cells.Get(7, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(7, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(7, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(7, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(7, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(7, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(7, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(7, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(7, 2).Value = "180"
        Me.FpSpread1_Sheet1.Cells.Get(7, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(7, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(7, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(7, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(8, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(8, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(8, 1).Value = "08:12"
        Me.FpSpread1_Sheet1.Cells.Get(8, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(8, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(8, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(8, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(8, 2).Value = "191"
        Me.FpSpread1_Sheet1.Cells.Get(8, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(8, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(8, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(8, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(9, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(9, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(9, 1).Value = "02:37"
        Me.FpSpread1_Sheet1.Cells.Get(9, 2).ForeColor = System.Drawing.Color.Black
        Me.FpSpread1_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(9, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(9, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(9, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(9, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(9, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(9, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(9, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(9, 2).Value = "119"
        Me.FpSpread1_Sheet1.Cells.Get(9, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(9, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(9, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(9, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(10, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(10, 0).Value = "11/18/2009"
        Me.FpSpread1_Sheet1.Cells.Get(10, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(10, 1).Value = "02:36"
        Me.FpSpread1_Sheet1.Cells.Get(10, 2).ForeColor = System.Drawing.Color.Black
        Me.FpSpread1_Sheet1.Cells.Get(10, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(10, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(10, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(10, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(10, 2).Value = "112"
        Me.FpSpread1_Sheet1.Cells.Get(10, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(10, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(10, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(10, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(11, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(11, 0).Value = "11/17/2009"
        Me.FpSpread1_Sheet1.Cells.Get(11, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(11, 1).Value = "21:48"
        Me.FpSpread1_Sheet1.Cells.Get(11, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(11, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(11, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(11, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(11, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(11, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(11, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(11, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(11, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(11, 2).Value = "376"
        Me.FpSpread1_Sheet1.Cells.Get(11, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(11, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(11, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(11, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(12, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(12, 0).Value = "11/17/2009"
        Me.FpSpread1_Sheet1.Cells.Get(12, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(12, 1).Value = "21:39"
        Me.FpSpread1_Sheet1.Cells.Get(12, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(12, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(12, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(12, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(12, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(12, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(12, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(12, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(12, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(12, 2).Value = "296"
        Me.FpSpread1_Sheet1.Cells.Get(12, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(12, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(12, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(12, 4).Value = "Manual"
        Me.FpSpread1_Sheet1.Cells.Get(13, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(13, 0).Value = "11/17/2009"
        Me.FpSpread1_Sheet1.Cells.Get(13, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(13, 1).Value = "20:53"
        Me.FpSpread1_Sheet1.Cells.Get(13, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(13, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(13, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(13, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(13, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(13, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(13, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(13, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(13, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(13, 2).Value = "245"
        Me.FpSpread1_Sheet1.Cells.Get(13, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(13, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(13, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(13, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(14, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(14, 0).Value = "11/17/2009"
        Me.FpSpread1_Sheet1.Cells.Get(14, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(14, 1).Value = "20:43"
        Me.FpSpread1_Sheet1.Cells.Get(14, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(14, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(14, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(14, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(14, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(14, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(14, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(14, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(14, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(14, 2).Value = "369"
        Me.FpSpread1_Sheet1.Cells.Get(14, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(14, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(14, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(14, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(15, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(15, 0).Value = "11/17/2009"
        Me.FpSpread1_Sheet1.Cells.Get(15, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(15, 1).Value = "16:59"
        Me.FpSpread1_Sheet1.Cells.Get(15, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(15, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(15, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(15, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(15, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(15, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(15, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(15, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(15, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(15, 2).Value = "203"
        Me.FpSpread1_Sheet1.Cells.Get(15, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(15, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(15, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(15, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(16, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(16, 0).Value = "11/17/2009"
        Me.FpSpread1_Sheet1.Cells.Get(16, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(16, 1).Value = "16:58"
        Me.FpSpread1_Sheet1.Cells.Get(16, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(16, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(16, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(16, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(16, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(16, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(16, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(16, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(16, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(16, 2).Value = "217"
        Me.FpSpread1_Sheet1.Cells.Get(16, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(16, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(16, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(16, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.Cells.Get(17, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(17, 0).Value = "11/17/2009"
        Me.FpSpread1_Sheet1.Cells.Get(17, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(17, 1).Value = "16:54"
        Me.FpSpread1_Sheet1.Cells.Get(17, 2).ForeColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.Cells.Get(17, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(17, 2).ParseFormatInfo = CType(CultureInfo1.NumberFormat.Clone, System.IFormatProvider)
        CType(Me.FpSpread1_Sheet1.Cells.Get(17, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyDecimalDigits = 2
        CType(Me.FpSpread1_Sheet1.Cells.Get(17, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencyNegativePattern = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(17, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).CurrencySymbol = "$"
        CType(Me.FpSpread1_Sheet1.Cells.Get(17, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.FpSpread1_Sheet1.Cells.Get(17, 2).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer() {0}
        Me.FpSpread1_Sheet1.Cells.Get(17, 2).ParseFormatString = "n"
        Me.FpSpread1_Sheet1.Cells.Get(17, 2).Value = "208"
        Me.FpSpread1_Sheet1.Cells.Get(17, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(17, 3).Value = "Not  Chosen"
        Me.FpSpread1_Sheet1.Cells.Get(17, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Cells.Get(17, 4).Value = "Auto"
        Me.FpSpread1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.Parent = "Style2"
        Me.FpSpread1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerGrayscale"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Date"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Time"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Result"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Event"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Input"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Memo"
        Me.FpSpread1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "Style1"
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.FpSpread1_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.FpSpread1_Sheet1.Columns.Get(0).Label = "Date"
        Me.FpSpread1_Sheet1.Columns.Get(0).Locked = False
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 120.0!
        Me.FpSpread1_Sheet1.Columns.Get(1).Label = "Time"
        Me.FpSpread1_Sheet1.Columns.Get(1).Width = 120.0!
        Me.FpSpread1_Sheet1.Columns.Get(2).Label = "Result"
        Me.FpSpread1_Sheet1.Columns.Get(2).Locked = False
        Me.FpSpread1_Sheet1.Columns.Get(2).Width = 120.0!
        Me.FpSpread1_Sheet1.Columns.Get(3).Label = "Event"
        Me.FpSpread1_Sheet1.Columns.Get(3).Width = 120.0!
        Me.FpSpread1_Sheet1.Columns.Get(4).Label = "Input"
        Me.FpSpread1_Sheet1.Columns.Get(4).Width = 120.0!
        Me.FpSpread1_Sheet1.Columns.Get(5).Label = "Memo"
        Me.FpSpread1_Sheet1.Columns.Get(5).Width = 335.0!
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.FpSpread1)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Location = New System.Drawing.Point(36, 286)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1013, 454)
        Me.Panel1.TabIndex = 49
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.FpSpread2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 312)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1013, 142)
        Me.Panel7.TabIndex = 49
        '
        'FpSpread2
        '
        Me.FpSpread2.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.FpSpread2.BackColor = System.Drawing.Color.Transparent
        Me.FpSpread2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FpSpread2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FpSpread2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread2.Location = New System.Drawing.Point(0, 37)
        Me.FpSpread2.Margin = New System.Windows.Forms.Padding(0)
        Me.FpSpread2.Name = "FpSpread2"
        ColumnHeaderEnhanced.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        ColumnHeaderEnhanced.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnHeaderEnhanced.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ColumnHeaderEnhanced.NoteIndicatorColor = System.Drawing.Color.Red
        ColumnHeaderEnhanced.Renderer = EnhancedColumnHeaderRenderer2
        ColumnHeaderEnhanced.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        ColumnFooterEnhanced.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(233, Byte), Integer))
        ColumnFooterEnhanced.ForeColor = System.Drawing.SystemColors.ControlText
        ColumnFooterEnhanced.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        ColumnFooterEnhanced.NoteIndicatorColor = System.Drawing.Color.Red
        ColumnFooterEnhanced.Renderer = EnhancedColumnHeaderRenderer1
        ColumnFooterEnhanced.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        RowHeaderEnhanced.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        RowHeaderEnhanced.ForeColor = System.Drawing.SystemColors.ControlText
        RowHeaderEnhanced.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        RowHeaderEnhanced.NoteIndicatorColor = System.Drawing.Color.Red
        RowHeaderEnhanced.Renderer = EnhancedRowHeaderRenderer18
        RowHeaderEnhanced.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CornerEnhanced.BackColor = System.Drawing.Color.FromArgb(CType(CType(169, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(233, Byte), Integer))
        CornerEnhanced.ForeColor = System.Drawing.SystemColors.ControlText
        CornerEnhanced.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        CornerEnhanced.NoteIndicatorColor = System.Drawing.Color.Red
        CornerEnhanced.Renderer = EnhancedCornerRenderer2
        CornerEnhanced.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DataAreaDefault.BackColor = System.Drawing.SystemColors.Window
        DataAreaDefault.CellType = GeneralCellType3
        DataAreaDefault.ForeColor = System.Drawing.SystemColors.WindowText
        DataAreaDefault.NoteIndicatorColor = System.Drawing.Color.Red
        DataAreaDefault.Renderer = GeneralCellType3
        Me.FpSpread2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {ColumnHeaderEnhanced, ColumnFooterEnhanced, RowHeaderEnhanced, CornerEnhanced, DataAreaDefault})
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.FpSpread2.Size = New System.Drawing.Size(1013, 105)
        CustomSkin2.ColumnFooterDefaultStyle = ColumnFooterEnhanced
        CustomSkin2.ColumnHeaderDefaultStyle = ColumnHeaderEnhanced
        CustomSkin2.CornerDefaultStyle = CornerEnhanced
        CustomSkin2.DefaultStyle = DataAreaDefault
        EnhancedInterfaceRenderer2.GrayAreaColor = System.Drawing.Color.Transparent
        EnhancedInterfaceRenderer2.ScrollBoxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerActiveColor = System.Drawing.Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabLowerNormalColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperActiveColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(244, Byte), Integer))
        EnhancedInterfaceRenderer2.SheetTabUpperNormalColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(249, Byte), Integer))
        EnhancedInterfaceRenderer2.TabStripBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(221, Byte), Integer))
        CustomSkin2.InterfaceRenderer = EnhancedInterfaceRenderer2
        CustomSkin2.Name = "CustomSkin1"
        CustomSkin2.RowHeaderDefaultStyle = RowHeaderEnhanced
        CustomSkin2.ScrollBarRenderer = EnhancedScrollBarRenderer5
        CustomSkin2.SelectionRenderer = New FarPoint.Win.Spread.DefaultSelectionRenderer
        Me.FpSpread2.Skin = CustomSkin2
        Me.FpSpread2.TabIndex = 6
        Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 6
        Me.SheetView1.RowCount = 5
        Me.SheetView1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.SheetView1.ColumnHeader.Visible = False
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
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(322, 129)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(159, 74)
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "001.png")
        Me.ImageList2.Images.SetKeyName(1, "002.png")
        Me.ImageList2.Images.SetKeyName(2, "003.png")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(2, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "Statics"
        '
        'Form_report_Logbooks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1072, 761)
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
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximumSize = New System.Drawing.Size(1088, 800)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form_report_Logbooks"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LinkDr 2.0"
        Me.TopMost = True
        CType(Me.FpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Label_select As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
End Class
