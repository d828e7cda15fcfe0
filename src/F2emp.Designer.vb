Partial Class F2emp
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Designer variable used to keep track of non-visual components.
	''' </summary>
	Private components As System.ComponentModel.IContainer
	
	''' <summary>
	''' Disposes resources used by the form.
	''' </summary>
	''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	''' <summary>
	''' This method is required for Windows Forms designer support.
	''' Do not change the method contents inside the source code editor. The Forms designer might
	''' not be able to load this method if it was changed manually.
	''' </summary>
	Private Sub InitializeComponent()
        Me.btnRemoveEmp = New System.Windows.Forms.Button
        Me.lblindex = New System.Windows.Forms.Label
        Me.label9 = New System.Windows.Forms.Label
        Me.DatePickBday = New System.Windows.Forms.DateTimePicker
        Me.rdBtnNo = New System.Windows.Forms.RadioButton
        Me.rdBtnYes = New System.Windows.Forms.RadioButton
        Me.label8 = New System.Windows.Forms.Label
        Me.label7 = New System.Windows.Forms.Label
        Me.UDPriority = New System.Windows.Forms.NumericUpDown
        Me.label6 = New System.Windows.Forms.Label
        Me.UDDaysAweek = New System.Windows.Forms.NumericUpDown
        Me.label5 = New System.Windows.Forms.Label
        Me.chklstPreferOff = New System.Windows.Forms.CheckedListBox
        Me.label4 = New System.Windows.Forms.Label
        Me.ChkLstMustOff = New System.Windows.Forms.CheckedListBox
        Me.label3 = New System.Windows.Forms.Label
        Me.chklstPreferWork = New System.Windows.Forms.CheckedListBox
        Me.label2 = New System.Windows.Forms.Label
        Me.chklstMustWork = New System.Windows.Forms.CheckedListBox
        Me.label1 = New System.Windows.Forms.Label
        Me.lblZip = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblAddr2 = New System.Windows.Forms.Label
        Me.lblAddr1 = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtaddr2 = New System.Windows.Forms.TextBox
        Me.txtaddr1 = New System.Windows.Forms.TextBox
        Me.txtphone = New System.Windows.Forms.TextBox
        Me.lblLast = New System.Windows.Forms.Label
        Me.lblFirst = New System.Windows.Forms.Label
        Me.txtLast = New System.Windows.Forms.TextBox
        Me.txtFirst = New System.Windows.Forms.TextBox
        Me.BtnRight = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnLeft = New System.Windows.Forms.Button
        Me.btnFirst = New System.Windows.Forms.Button
        Me.btnLast = New System.Windows.Forms.Button
        CType(Me.UDPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDDaysAweek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnRemoveEmp
        '
        Me.btnRemoveEmp.Location = New System.Drawing.Point(337, 38)
        Me.btnRemoveEmp.Name = "btnRemoveEmp"
        Me.btnRemoveEmp.Size = New System.Drawing.Size(75, 23)
        Me.btnRemoveEmp.TabIndex = 76
        Me.btnRemoveEmp.Text = "Remove"
        Me.btnRemoveEmp.UseVisualStyleBackColor = True
        AddHandler Me.btnRemoveEmp.Click, AddressOf Me.BtnRemoveEmpClick
        '
        'lblindex
        '
        Me.lblindex.Location = New System.Drawing.Point(337, 64)
        Me.lblindex.Name = "lblindex"
        Me.lblindex.Size = New System.Drawing.Size(75, 13)
        Me.lblindex.TabIndex = 75
        Me.lblindex.Text = "Employee 1"
        Me.lblindex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label9
        '
        Me.label9.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label9.Location = New System.Drawing.Point(12, 269)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(200, 20)
        Me.label9.TabIndex = 74
        Me.label9.Text = "Birth Date"
        Me.label9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'DatePickBday
        '
        Me.DatePickBday.CustomFormat = "d MMMM, yyyy"
        Me.DatePickBday.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatePickBday.Location = New System.Drawing.Point(12, 292)
        Me.DatePickBday.Name = "DatePickBday"
        Me.DatePickBday.Size = New System.Drawing.Size(200, 20)
        Me.DatePickBday.TabIndex = 73
        '
        'rdBtnNo
        '
        Me.rdBtnNo.Checked = True
        Me.rdBtnNo.Location = New System.Drawing.Point(589, 268)
        Me.rdBtnNo.Name = "rdBtnNo"
        Me.rdBtnNo.Size = New System.Drawing.Size(46, 24)
        Me.rdBtnNo.TabIndex = 72
        Me.rdBtnNo.TabStop = True
        Me.rdBtnNo.Text = "No"
        Me.rdBtnNo.UseVisualStyleBackColor = True
        '
        'rdBtnYes
        '
        Me.rdBtnYes.Location = New System.Drawing.Point(534, 268)
        Me.rdBtnYes.Name = "rdBtnYes"
        Me.rdBtnYes.Size = New System.Drawing.Size(58, 24)
        Me.rdBtnYes.TabIndex = 71
        Me.rdBtnYes.Text = "Yes"
        Me.rdBtnYes.UseVisualStyleBackColor = True
        '
        'label8
        '
        Me.label8.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label8.Location = New System.Drawing.Point(515, 249)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(120, 20)
        Me.label8.TabIndex = 70
        Me.label8.Text = "Charge Nurse"
        Me.label8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'label7
        '
        Me.label7.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label7.Location = New System.Drawing.Point(389, 249)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(120, 20)
        Me.label7.TabIndex = 69
        Me.label7.Text = "Priority Level"
        Me.label7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'UDPriority
        '
        Me.UDPriority.Location = New System.Drawing.Point(389, 272)
        Me.UDPriority.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UDPriority.Name = "UDPriority"
        Me.UDPriority.Size = New System.Drawing.Size(120, 20)
        Me.UDPriority.TabIndex = 68
        Me.UDPriority.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'label6
        '
        Me.label6.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label6.Location = New System.Drawing.Point(263, 249)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(120, 20)
        Me.label6.TabIndex = 67
        Me.label6.Text = "Days Work Per Week"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'UDDaysAweek
        '
        Me.UDDaysAweek.Location = New System.Drawing.Point(263, 272)
        Me.UDDaysAweek.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.UDDaysAweek.Name = "UDDaysAweek"
        Me.UDDaysAweek.Size = New System.Drawing.Size(120, 20)
        Me.UDDaysAweek.TabIndex = 66
        Me.UDDaysAweek.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'label5
        '
        Me.label5.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label5.Location = New System.Drawing.Point(641, 90)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(120, 20)
        Me.label5.TabIndex = 65
        Me.label5.Text = "Prefers Off"
        Me.label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chklstPreferOff
        '
        Me.chklstPreferOff.FormattingEnabled = True
        Me.chklstPreferOff.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.chklstPreferOff.Location = New System.Drawing.Point(641, 116)
        Me.chklstPreferOff.Name = "chklstPreferOff"
        Me.chklstPreferOff.Size = New System.Drawing.Size(120, 109)
        Me.chklstPreferOff.TabIndex = 64
        '
        'label4
        '
        Me.label4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label4.Location = New System.Drawing.Point(515, 90)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(120, 20)
        Me.label4.TabIndex = 63
        Me.label4.Text = "Must have off"
        Me.label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ChkLstMustOff
        '
        Me.ChkLstMustOff.FormattingEnabled = True
        Me.ChkLstMustOff.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ChkLstMustOff.Location = New System.Drawing.Point(515, 116)
        Me.ChkLstMustOff.Name = "ChkLstMustOff"
        Me.ChkLstMustOff.Size = New System.Drawing.Size(120, 109)
        Me.ChkLstMustOff.TabIndex = 62
        '
        'label3
        '
        Me.label3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label3.Location = New System.Drawing.Point(389, 90)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(120, 20)
        Me.label3.TabIndex = 61
        Me.label3.Text = "Prefers to Work"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chklstPreferWork
        '
        Me.chklstPreferWork.FormattingEnabled = True
        Me.chklstPreferWork.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.chklstPreferWork.Location = New System.Drawing.Point(389, 116)
        Me.chklstPreferWork.Name = "chklstPreferWork"
        Me.chklstPreferWork.Size = New System.Drawing.Size(120, 109)
        Me.chklstPreferWork.TabIndex = 60
        '
        'label2
        '
        Me.label2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label2.Location = New System.Drawing.Point(263, 90)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(120, 20)
        Me.label2.TabIndex = 59
        Me.label2.Text = "Must Work"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chklstMustWork
        '
        Me.chklstMustWork.FormattingEnabled = True
        Me.chklstMustWork.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.chklstMustWork.Location = New System.Drawing.Point(263, 116)
        Me.chklstMustWork.Name = "chklstMustWork"
        Me.chklstMustWork.Size = New System.Drawing.Size(120, 109)
        Me.chklstMustWork.TabIndex = 58
        '
        'label1
        '
        Me.label1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.label1.Location = New System.Drawing.Point(61, 246)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(39, 20)
        Me.label1.TabIndex = 57
        Me.label1.Text = "State"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblZip
        '
        Me.lblZip.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblZip.Location = New System.Drawing.Point(157, 246)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(100, 20)
        Me.lblZip.TabIndex = 56
        Me.lblZip.Text = "ZIP"
        Me.lblZip.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCity
        '
        Me.lblCity.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblCity.Location = New System.Drawing.Point(118, 220)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(100, 20)
        Me.lblCity.TabIndex = 55
        Me.lblCity.Text = "City"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAddr2
        '
        Me.lblAddr2.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblAddr2.Location = New System.Drawing.Point(157, 194)
        Me.lblAddr2.Name = "lblAddr2"
        Me.lblAddr2.Size = New System.Drawing.Size(100, 20)
        Me.lblAddr2.TabIndex = 54
        Me.lblAddr2.Text = "Address Line 2"
        Me.lblAddr2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAddr1
        '
        Me.lblAddr1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblAddr1.Location = New System.Drawing.Point(157, 168)
        Me.lblAddr1.Name = "lblAddr1"
        Me.lblAddr1.Size = New System.Drawing.Size(100, 20)
        Me.lblAddr1.TabIndex = 53
        Me.lblAddr1.Text = "Address Line 1"
        Me.lblAddr1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPhone
        '
        Me.lblPhone.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblPhone.Location = New System.Drawing.Point(118, 142)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(100, 20)
        Me.lblPhone.TabIndex = 52
        Me.lblPhone.Text = "Phone #"
        Me.lblPhone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(96, 246)
        Me.txtZip.MaxLength = 5
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(55, 20)
        Me.txtZip.TabIndex = 51
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(12, 246)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(43, 20)
        Me.txtState.TabIndex = 50
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(12, 220)
        Me.txtCity.MaxLength = 25
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(100, 20)
        Me.txtCity.TabIndex = 49
        '
        'txtaddr2
        '
        Me.txtaddr2.Location = New System.Drawing.Point(12, 194)
        Me.txtaddr2.MaxLength = 40
        Me.txtaddr2.Name = "txtaddr2"
        Me.txtaddr2.Size = New System.Drawing.Size(139, 20)
        Me.txtaddr2.TabIndex = 48
        '
        'txtaddr1
        '
        Me.txtaddr1.Location = New System.Drawing.Point(12, 168)
        Me.txtaddr1.MaxLength = 40
        Me.txtaddr1.Name = "txtaddr1"
        Me.txtaddr1.Size = New System.Drawing.Size(139, 20)
        Me.txtaddr1.TabIndex = 47
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(12, 142)
        Me.txtphone.MaxLength = 15
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(100, 20)
        Me.txtphone.TabIndex = 46
        '
        'lblLast
        '
        Me.lblLast.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblLast.Location = New System.Drawing.Point(118, 116)
        Me.lblLast.Name = "lblLast"
        Me.lblLast.Size = New System.Drawing.Size(100, 20)
        Me.lblLast.TabIndex = 45
        Me.lblLast.Text = "Last Name"
        Me.lblLast.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblFirst
        '
        Me.lblFirst.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblFirst.Location = New System.Drawing.Point(118, 90)
        Me.lblFirst.Name = "lblFirst"
        Me.lblFirst.Size = New System.Drawing.Size(100, 20)
        Me.lblFirst.TabIndex = 44
        Me.lblFirst.Text = "First Name"
        Me.lblFirst.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtLast
        '
        Me.txtLast.Location = New System.Drawing.Point(12, 116)
        Me.txtLast.MaxLength = 25
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(100, 20)
        Me.txtLast.TabIndex = 43
        '
        'txtFirst
        '
        Me.txtFirst.Location = New System.Drawing.Point(12, 90)
        Me.txtFirst.MaxLength = 25
        Me.txtFirst.Name = "txtFirst"
        Me.txtFirst.Size = New System.Drawing.Size(100, 20)
        Me.txtFirst.TabIndex = 42
        '
        'BtnRight
        '
        Me.BtnRight.Location = New System.Drawing.Point(418, 12)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(21, 49)
        Me.BtnRight.TabIndex = 41
        Me.BtnRight.Text = ">"
        Me.BtnRight.UseVisualStyleBackColor = True
        AddHandler Me.BtnRight.Click, AddressOf Me.BtnRightClick
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(337, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 40
        Me.btnAdd.Text = "Add/Modify"
        Me.btnAdd.UseVisualStyleBackColor = True
        AddHandler Me.btnAdd.Click, AddressOf Me.BtnAddClick
        '
        'btnLeft
        '
        Me.btnLeft.Location = New System.Drawing.Point(310, 12)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(21, 49)
        Me.btnLeft.TabIndex = 39
        Me.btnLeft.Text = "<"
        Me.btnLeft.UseVisualStyleBackColor = True
        AddHandler Me.btnLeft.Click, AddressOf Me.BtnLeftClick
        '
        'btnFirst
        '
        Me.btnFirst.Location = New System.Drawing.Point(263, 12)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(41, 49)
        Me.btnFirst.TabIndex = 77
        Me.btnFirst.Text = "<<"
        Me.btnFirst.UseVisualStyleBackColor = True
        AddHandler Me.btnFirst.Click, AddressOf Me.BtnFirstClick
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(445, 12)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(41, 49)
        Me.btnLast.TabIndex = 78
        Me.btnLast.Text = ">>"
        Me.btnLast.UseVisualStyleBackColor = True
        AddHandler Me.btnLast.Click, AddressOf Me.BtnLastClick
        '
        'F2emp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 335)
        Me.Controls.Add(Me.btnLast)
        Me.Controls.Add(Me.btnFirst)
        Me.Controls.Add(Me.btnRemoveEmp)
        Me.Controls.Add(Me.lblindex)
        Me.Controls.Add(Me.label9)
        Me.Controls.Add(Me.DatePickBday)
        Me.Controls.Add(Me.rdBtnNo)
        Me.Controls.Add(Me.rdBtnYes)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.UDPriority)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.UDDaysAweek)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.chklstPreferOff)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.ChkLstMustOff)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.chklstPreferWork)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.chklstMustWork)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblAddr2)
        Me.Controls.Add(Me.lblAddr1)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtaddr2)
        Me.Controls.Add(Me.txtaddr1)
        Me.Controls.Add(Me.txtphone)
        Me.Controls.Add(Me.lblLast)
        Me.Controls.Add(Me.lblFirst)
        Me.Controls.Add(Me.txtLast)
        Me.Controls.Add(Me.txtFirst)
        Me.Controls.Add(Me.BtnRight)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnLeft)
        Me.Name = "F2emp"
        Me.Text = "Employees"
        CType(Me.UDPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDDaysAweek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private btnRemoveEmp As System.Windows.Forms.Button
    Public lblindex As System.Windows.Forms.Label
    Private label9 As System.Windows.Forms.Label
    Private DatePickBday As System.Windows.Forms.DateTimePicker
    Private rdBtnNo As System.Windows.Forms.RadioButton
    Private rdBtnYes As System.Windows.Forms.RadioButton
    Private label8 As System.Windows.Forms.Label
    Private label7 As System.Windows.Forms.Label
    Private UDPriority As System.Windows.Forms.NumericUpDown
    Private label6 As System.Windows.Forms.Label
    Private UDDaysAweek As System.Windows.Forms.NumericUpDown
    Private label5 As System.Windows.Forms.Label
    Public chklstPreferOff As System.Windows.Forms.CheckedListBox
    Private label4 As System.Windows.Forms.Label
    Public ChkLstMustOff As System.Windows.Forms.CheckedListBox
    Private label3 As System.Windows.Forms.Label
    Public chklstPreferWork As System.Windows.Forms.CheckedListBox
    Private label2 As System.Windows.Forms.Label
    Public chklstMustWork As System.Windows.Forms.CheckedListBox
    Private label1 As System.Windows.Forms.Label
    Private lblZip As System.Windows.Forms.Label
    Private lblCity As System.Windows.Forms.Label
    Private lblAddr2 As System.Windows.Forms.Label
    Private lblAddr1 As System.Windows.Forms.Label
    Private lblPhone As System.Windows.Forms.Label
    Private txtZip As System.Windows.Forms.TextBox
    Private txtState As System.Windows.Forms.TextBox
    Private txtCity As System.Windows.Forms.TextBox
    Private txtaddr2 As System.Windows.Forms.TextBox
    Private txtaddr1 As System.Windows.Forms.TextBox
    Private txtphone As System.Windows.Forms.TextBox
    Private lblLast As System.Windows.Forms.Label
    Private lblFirst As System.Windows.Forms.Label
    Private txtLast As System.Windows.Forms.TextBox
    Private txtFirst As System.Windows.Forms.TextBox
    Private BtnRight As System.Windows.Forms.Button
    Public btnAdd As System.Windows.Forms.Button
    Private btnLeft As System.Windows.Forms.Button
    Private btnFirst As System.Windows.Forms.Button
    Private btnLast As System.Windows.Forms.Button
End Class
