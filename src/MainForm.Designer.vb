Partial Class MainForm
    Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
        Me.btnEmp = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnEmp
        '
        Me.btnEmp.Location = New System.Drawing.Point(12, 12)
        Me.btnEmp.Name = "btnEmp"
        Me.btnEmp.Size = New System.Drawing.Size(180, 23)
        Me.btnEmp.TabIndex = 0
        Me.btnEmp.Text = "Edit Employee Data"
        Me.btnEmp.UseVisualStyleBackColor = True
        AddHandler Me.btnEmp.Click, AddressOf Me.BtnEmpClick
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(204, 166)
        Me.Controls.Add(Me.btnEmp)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "EvriVo 3"
        Me.ResumeLayout(False)

    End Sub
    Private btnEmp As System.Windows.Forms.Button

End Class
