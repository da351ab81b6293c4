<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_infor_Basic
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_ID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Cmb_Sex = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Name = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txt_File = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Cmb_Unit = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Cmb_Period = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Num_Meals = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_Meal_Names = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_Meal_Times = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Num_Before_Low = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Num_Before_High = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Num_After_Low = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Num_After_High = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Num_Low = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Cmb_Summary = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Cmb_Meter = New System.Windows.Forms.ComboBox()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        CType(Me.Num_Meals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Before_Low, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Before_High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_After_Low, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_After_High, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_Low, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 20)
        Me.Label1.Text = "ID"
        '
        'Txt_ID
        '
        Me.Txt_ID.Location = New System.Drawing.Point(270, 12)
        Me.Txt_ID.Name = "Txt_ID"
        Me.Txt_ID.Size = New System.Drawing.Size(220, 23)
        Me.Txt_ID.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(250, 20)
        Me.Label2.Text = "Sex"
        '
        'Cmb_Sex
        '
        Me.Cmb_Sex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Sex.Location = New System.Drawing.Point(270, 42)
        Me.Cmb_Sex.Name = "Cmb_Sex"
        Me.Cmb_Sex.Size = New System.Drawing.Size(220, 23)
        Me.Cmb_Sex.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(250, 20)
        Me.Label3.Text = "Name"
        '
        'Txt_Name
        '
        Me.Txt_Name.Location = New System.Drawing.Point(270, 72)
        Me.Txt_Name.Name = "Txt_Name"
        Me.Txt_Name.Size = New System.Drawing.Size(220, 23)
        Me.Txt_Name.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 20)
        Me.Label4.Text = "Readings file"
        '
        'Txt_File
        '
        Me.Txt_File.Location = New System.Drawing.Point(270, 102)
        Me.Txt_File.Name = "Txt_File"
        Me.Txt_File.Size = New System.Drawing.Size(220, 23)
        Me.Txt_File.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 20)
        Me.Label5.Text = "Unit"
        '
        'Cmb_Unit
        '
        Me.Cmb_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Unit.Location = New System.Drawing.Point(270, 132)
        Me.Cmb_Unit.Name = "Cmb_Unit"
        Me.Cmb_Unit.Size = New System.Drawing.Size(220, 23)
        Me.Cmb_Unit.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(250, 20)
        Me.Label6.Text = "Period"
        '
        'Cmb_Period
        '
        Me.Cmb_Period.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Period.Location = New System.Drawing.Point(270, 162)
        Me.Cmb_Period.Name = "Cmb_Period"
        Me.Cmb_Period.Size = New System.Drawing.Size(220, 23)
        Me.Cmb_Period.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 195)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(250, 20)
        Me.Label7.Text = "Meal times"
        '
        'Num_Meals
        '
        Me.Num_Meals.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Num_Meals.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.Num_Meals.Location = New System.Drawing.Point(270, 192)
        Me.Num_Meals.Name = "Num_Meals"
        Me.Num_Meals.Size = New System.Drawing.Size(220, 23)
        Me.Num_Meals.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(250, 20)
        Me.Label8.Text = "Meal names (a/b/c)"
        '
        'Txt_Meal_Names
        '
        Me.Txt_Meal_Names.Location = New System.Drawing.Point(270, 222)
        Me.Txt_Meal_Names.Name = "Txt_Meal_Names"
        Me.Txt_Meal_Names.Size = New System.Drawing.Size(220, 23)
        Me.Txt_Meal_Names.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 255)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 20)
        Me.Label9.Text = "Meal times (07:00_12:00_18:00)"
        '
        'Txt_Meal_Times
        '
        Me.Txt_Meal_Times.Location = New System.Drawing.Point(270, 252)
        Me.Txt_Meal_Times.Name = "Txt_Meal_Times"
        Me.Txt_Meal_Times.Size = New System.Drawing.Size(220, 23)
        Me.Txt_Meal_Times.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 285)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(250, 20)
        Me.Label10.Text = "Before meals target, low (mg/dL)"
        '
        'Num_Before_Low
        '
        Me.Num_Before_Low.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.Num_Before_Low.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Num_Before_Low.Location = New System.Drawing.Point(270, 282)
        Me.Num_Before_Low.Name = "Num_Before_Low"
        Me.Num_Before_Low.Size = New System.Drawing.Size(220, 23)
        Me.Num_Before_Low.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 315)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(250, 20)
        Me.Label11.Text = "Before meals target, high (mg/dL)"
        '
        'Num_Before_High
        '
        Me.Num_Before_High.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.Num_Before_High.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Num_Before_High.Location = New System.Drawing.Point(270, 312)
        Me.Num_Before_High.Name = "Num_Before_High"
        Me.Num_Before_High.Size = New System.Drawing.Size(220, 23)
        Me.Num_Before_High.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 345)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(250, 20)
        Me.Label12.Text = "After meals target, low (mg/dL)"
        '
        'Num_After_Low
        '
        Me.Num_After_Low.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.Num_After_Low.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Num_After_Low.Location = New System.Drawing.Point(270, 342)
        Me.Num_After_Low.Name = "Num_After_Low"
        Me.Num_After_Low.Size = New System.Drawing.Size(220, 23)
        Me.Num_After_Low.TabIndex = 11
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 375)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(250, 20)
        Me.Label13.Text = "After meals target, high (mg/dL)"
        '
        'Num_After_High
        '
        Me.Num_After_High.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.Num_After_High.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Num_After_High.Location = New System.Drawing.Point(270, 372)
        Me.Num_After_High.Name = "Num_After_High"
        Me.Num_After_High.Size = New System.Drawing.Size(220, 23)
        Me.Num_After_High.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 405)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(250, 20)
        Me.Label14.Text = "Low blood glucose (mg/dL)"
        '
        'Num_Low
        '
        Me.Num_Low.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.Num_Low.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Num_Low.Location = New System.Drawing.Point(270, 402)
        Me.Num_Low.Name = "Num_Low"
        Me.Num_Low.Size = New System.Drawing.Size(220, 23)
        Me.Num_Low.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 435)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(250, 20)
        Me.Label15.Text = "Summary"
        '
        'Cmb_Summary
        '
        Me.Cmb_Summary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Summary.Location = New System.Drawing.Point(270, 432)
        Me.Cmb_Summary.Name = "Cmb_Summary"
        Me.Cmb_Summary.Size = New System.Drawing.Size(220, 23)
        Me.Cmb_Summary.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(12, 465)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(250, 20)
        Me.Label16.Text = "Meter"
        '
        'Cmb_Meter
        '
        Me.Cmb_Meter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Meter.Location = New System.Drawing.Point(270, 462)
        Me.Cmb_Meter.Name = "Cmb_Meter"
        Me.Cmb_Meter.Size = New System.Drawing.Size(220, 23)
        Me.Cmb_Meter.TabIndex = 15
        '
        'Btn_Save
        '
        Me.Btn_Save.Location = New System.Drawing.Point(270, 502)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(105, 28)
        Me.Btn_Save.TabIndex = 16
        Me.Btn_Save.Text = "Save"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Cancel.Location = New System.Drawing.Point(385, 502)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(105, 28)
        Me.Btn_Cancel.TabIndex = 17
        Me.Btn_Cancel.Text = "Cancel"
        '
        'Form_infor_Basic
        '
        Me.CancelButton = Me.Btn_Cancel
        Me.ClientSize = New System.Drawing.Size(504, 542)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_ID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Cmb_Sex)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_Name)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Txt_File)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Cmb_Unit)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Cmb_Period)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Num_Meals)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Txt_Meal_Names)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Txt_Meal_Times)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Num_Before_Low)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Num_Before_High)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Num_After_Low)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Num_After_High)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Num_Low)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Cmb_Summary)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Cmb_Meter)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_infor_Basic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Information"
        CType(Me.Num_Meals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Before_Low, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Before_High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_After_Low, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_After_High, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_Low, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_ID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Sex As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Txt_File As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Period As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Num_Meals As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Txt_Meal_Names As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_Meal_Times As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Num_Before_Low As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Num_Before_High As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Num_After_Low As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Num_After_High As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Num_Low As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Summary As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Meter As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
End Class
