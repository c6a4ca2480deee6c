<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectExportoption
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox_Reporting = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Systemevent = New System.Windows.Forms.CheckBox()
        Me.CheckBox_License = New System.Windows.Forms.CheckBox()
        Me.CheckBox_KIC = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Transformation = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TAInstall = New System.Windows.Forms.CheckBox()
        Me.checkbox_ApplicationEvent = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CheckBox_Reporting)
        Me.Panel1.Controls.Add(Me.CheckBox_Systemevent)
        Me.Panel1.Controls.Add(Me.CheckBox_License)
        Me.Panel1.Controls.Add(Me.CheckBox_KIC)
        Me.Panel1.Controls.Add(Me.CheckBox_Transformation)
        Me.Panel1.Controls.Add(Me.CheckBox_TAInstall)
        Me.Panel1.Controls.Add(Me.checkbox_ApplicationEvent)
        Me.Panel1.Location = New System.Drawing.Point(54, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(214, 233)
        Me.Panel1.TabIndex = 0
        '
        'CheckBox_Reporting
        '
        Me.CheckBox_Reporting.AutoSize = True
        Me.CheckBox_Reporting.Checked = True
        Me.CheckBox_Reporting.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Reporting.Location = New System.Drawing.Point(26, 196)
        Me.CheckBox_Reporting.Name = "CheckBox_Reporting"
        Me.CheckBox_Reporting.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox_Reporting.TabIndex = 6
        Me.CheckBox_Reporting.Text = "Reporting Log Files"
        Me.CheckBox_Reporting.UseVisualStyleBackColor = True
        '
        'CheckBox_Systemevent
        '
        Me.CheckBox_Systemevent.AutoSize = True
        Me.CheckBox_Systemevent.Checked = True
        Me.CheckBox_Systemevent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Systemevent.Location = New System.Drawing.Point(26, 47)
        Me.CheckBox_Systemevent.Name = "CheckBox_Systemevent"
        Me.CheckBox_Systemevent.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox_Systemevent.TabIndex = 5
        Me.CheckBox_Systemevent.Text = "System Event Log File"
        Me.CheckBox_Systemevent.UseVisualStyleBackColor = True
        '
        'CheckBox_License
        '
        Me.CheckBox_License.AutoSize = True
        Me.CheckBox_License.Checked = True
        Me.CheckBox_License.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_License.Location = New System.Drawing.Point(26, 167)
        Me.CheckBox_License.Name = "CheckBox_License"
        Me.CheckBox_License.Size = New System.Drawing.Size(142, 17)
        Me.CheckBox_License.TabIndex = 4
        Me.CheckBox_License.Text = "License Server Log Files"
        Me.CheckBox_License.UseVisualStyleBackColor = True
        '
        'CheckBox_KIC
        '
        Me.CheckBox_KIC.AutoSize = True
        Me.CheckBox_KIC.Checked = True
        Me.CheckBox_KIC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_KIC.Location = New System.Drawing.Point(26, 137)
        Me.CheckBox_KIC.Name = "CheckBox_KIC"
        Me.CheckBox_KIC.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox_KIC.TabIndex = 3
        Me.CheckBox_KIC.Text = "KIC-ED MC Log Files"
        Me.CheckBox_KIC.UseVisualStyleBackColor = True
        '
        'CheckBox_Transformation
        '
        Me.CheckBox_Transformation.AutoSize = True
        Me.CheckBox_Transformation.Checked = True
        Me.CheckBox_Transformation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Transformation.Location = New System.Drawing.Point(26, 106)
        Me.CheckBox_Transformation.Name = "CheckBox_Transformation"
        Me.CheckBox_Transformation.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox_Transformation.TabIndex = 2
        Me.CheckBox_Transformation.Text = "Transformation Server Log File"
        Me.CheckBox_Transformation.UseVisualStyleBackColor = True
        '
        'CheckBox_TAInstall
        '
        Me.CheckBox_TAInstall.AutoSize = True
        Me.CheckBox_TAInstall.Checked = True
        Me.CheckBox_TAInstall.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TAInstall.Location = New System.Drawing.Point(26, 76)
        Me.CheckBox_TAInstall.Name = "CheckBox_TAInstall"
        Me.CheckBox_TAInstall.Size = New System.Drawing.Size(133, 17)
        Me.CheckBox_TAInstall.TabIndex = 1
        Me.CheckBox_TAInstall.Text = "TA Installation Log File"
        Me.CheckBox_TAInstall.UseVisualStyleBackColor = True
        '
        'checkbox_ApplicationEvent
        '
        Me.checkbox_ApplicationEvent.AutoSize = True
        Me.checkbox_ApplicationEvent.Checked = True
        Me.checkbox_ApplicationEvent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkbox_ApplicationEvent.Location = New System.Drawing.Point(26, 19)
        Me.checkbox_ApplicationEvent.Name = "checkbox_ApplicationEvent"
        Me.checkbox_ApplicationEvent.Size = New System.Drawing.Size(149, 17)
        Me.checkbox_ApplicationEvent.TabIndex = 0
        Me.checkbox_ApplicationEvent.Text = "Application Event Log File"
        Me.checkbox_ApplicationEvent.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(51, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(241, 17)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Please select the export options"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(82, 297)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(155, 35)
        Me.Button1.TabIndex = 44
        Me.Button1.Text = "Submit"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SelectExportoption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(328, 345)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "SelectExportoption"
        Me.Text = "KTALogCollector for version 7 and higher"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox_Transformation As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TAInstall As System.Windows.Forms.CheckBox
    Friend WithEvents checkbox_ApplicationEvent As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_License As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_KIC As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Systemevent As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Reporting As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
