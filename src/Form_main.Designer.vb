<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_main
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Btn_Report = New System.Windows.Forms.Button
        Me.Btn_Admin = New System.Windows.Forms.Button
        Me.Btn_Exit = New System.Windows.Forms.Button
        Me.Timer_Return = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Btn_Report
        '
        Me.Btn_Report.Location = New System.Drawing.Point(30, 30)
        Me.Btn_Report.Name = "Btn_Report"
        Me.Btn_Report.Size = New System.Drawing.Size(120, 40)
        Me.Btn_Report.TabIndex = 0
        '
        'Btn_Admin
        '
        Me.Btn_Admin.Location = New System.Drawing.Point(170, 30)
        Me.Btn_Admin.Name = "Btn_Admin"
        Me.Btn_Admin.Size = New System.Drawing.Size(120, 40)
        Me.Btn_Admin.TabIndex = 1
        '
        'Btn_Exit
        '
        Me.Btn_Exit.Location = New System.Drawing.Point(310, 30)
        Me.Btn_Exit.Name = "Btn_Exit"
        Me.Btn_Exit.Size = New System.Drawing.Size(120, 40)
        Me.Btn_Exit.TabIndex = 2
        '
        'Timer_Return
        '
        Me.Timer_Return.Interval = 200
        '
        'Form_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 100)
        Me.Controls.Add(Me.Btn_Report)
        Me.Controls.Add(Me.Btn_Admin)
        Me.Controls.Add(Me.Btn_Exit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LinkDr 2.0"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_Report As System.Windows.Forms.Button
    Friend WithEvents Btn_Admin As System.Windows.Forms.Button
    Friend WithEvents Btn_Exit As System.Windows.Forms.Button
    Friend WithEvents Timer_Return As System.Windows.Forms.Timer
End Class
