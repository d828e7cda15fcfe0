' Windows form that edits the Employee table of the Jet database at MainForm.Source one record at
' a time. Load sets up one OleDbDataAdapter whose select, insert, update and delete commands share
' one connection, fills a DataSet and shows the first row. EmpIndex picks the row that FillView
' copies into the controls. A value equal to the row count means a blank slot for a new employee,
' which ClearView prepares. The save handler writes the controls into a new or existing DataRow
' and sends it through the adapter, and the remove handler deletes the current row and sends that.
Imports System.Data.OleDb

Public Class F2emp
	
	
	''' <summary>
	''' Holds the filled Employee rows as Tables(0); every method reads and writes rows through it.
	''' </summary>
	Private ds As New DataSet 
	''' <summary>
	''' Position of the shown record, from 0 to Rows.Count; Rows.Count itself is the blank
	''' new-employee slot, e.g. with 3 rows index 3 shows "Employee 4" with cleared controls.
	''' </summary>
	Private EmpIndex As Integer = 0
	Private da As New oledbdataadapter
	''' <summary>
	''' One connection shared by all four adapter commands and by the identity query in
	''' DaRowUpdated.
	''' </summary>
	dim conn as New oledbconnection
	
	Private Sub F2emp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Set ConnectionString property of the component.
		conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MainForm.Source & ";User Id=admin;Password=;"
		
		' Set SelectCommand property of the OleDbDataAdapter.
		da.SelectCommand = New OleDbCommand("Select ID, Firstname, Lastname, Phone, Addr1, Addr2, City, State, Zip, MustW, PreferW, MustO, PreferO, Days, Priority, Charge, Bday FROM Employee")
		da.SelectCommand.Connection = conn
		
		' AddWithKey makes Fill read key information, so ID is set up as the table's primary key
		' rather than a plain column.
		da.MissingSchemaAction = MissingSchemaAction.AddWithKey
		
		' Set UpdateCommand property of the OleDbDataAdapter.
		da.UpdateCommand = New OleDbCommand("UPDATE Employee Set Firstname = @Firstname, Lastname = @Lastname, Phone = @Phone, Addr1 = @Addr1, Addr2 = @Addr2, City = @City, State = @State, Zip = @Zip, MustW = @MustW, PreferW = @PreferW, MustO = @MustO, PreferO = @PreferO, Days = @Days, Priority = @Priority, Charge = @Charge, Bday = @Bday WHERE ID = @ID")
		da.UpdateCommand.Connection = conn
		
		' Add Parameters to UpdateCommand.
		da.UpdateCommand.Parameters.Add("@FirstName", OleDbType.VarChar,25, "Firstname")
		da.UpdateCommand.Parameters.Add("@LastName", OleDbType.VarChar, 25, "Lastname")
		da.UpdateCommand.Parameters.Add("@Phone", OleDbType.VarChar, 15, "Phone")
		da.UpdateCommand.Parameters.Add("@Addr1", OleDbType.VarChar, 40, "Addr1")
		da.UpdateCommand.Parameters.Add("@Addr2", OleDbType.VarChar, 40, "Addr2")
		da.UpdateCommand.Parameters.Add("@City", OleDbType.VarChar, 25, "City")
		da.UpdateCommand.Parameters.Add("@State", OleDbType.VarChar, 3, "State")
		da.UpdateCommand.Parameters.Add("@Zip", OleDbType.VarChar, 6, "Zip")
		da.UpdateCommand.Parameters.Add("@MustW", OleDbType.VarChar,8 ,"MustW")
		da.UpdateCommand.Parameters.Add("@PreferW", OleDbType.VarChar, 8, "PreferW")
		da.UpdateCommand.Parameters.Add("@MustO", OleDbType.VarChar, 8, "MustO")
		da.UpdateCommand.Parameters.Add("@PreferO", OleDbType.VarChar, 8, "PreferO")
		da.UpdateCommand.Parameters.Add("@Days", OleDbType.Integer, 5,"Days")
		da.UpdateCommand.Parameters.Add("@Priority", OleDbType.Integer, 5,"Priority")
		da.UpdateCommand.Parameters.Add("@Charge", OleDbType.Boolean, 1,"Charge")
		da.UpdateCommand.Parameters.Add("@Bday", OleDbType.Date, 1, "Bday")
		da.UpdateCommand.Parameters.Add("@ID", oledbtype.integer, 5,"ID")
		
		
		da.InsertCommand = New OleDbCommand("INSERT INTO Employee(Firstname, Lastname, Phone, Addr1, Addr2, City, State, Zip, MustW, PreferW, MustO, PreferO, Days, Priority, Charge, Bday) VALUES(@Firstname,@Lastname,@Phone,@Addr1,@Addr2,@city,@State,@Zip,@MustW,@PreferW,@MustO,@PreferO,@Days,@Priority,@Charge,@Bday)")
		da.InsertCommand.Connection = conn
		
		' Add Parameters to InsertCommand.
		da.InsertCommand.Parameters.Add("@FirstName", OleDbType.VarChar,25,"Firstname")
		da.InsertCommand.Parameters.Add("@LastName", OleDbType.VarChar, 25, "Lastname")
		da.InsertCommand.Parameters.Add("@Phone", OleDbType.VarChar, 15, "Phone")
		da.InsertCommand.Parameters.Add("@Addr1", OleDbType.VarChar, 40, "Addr1")
		da.InsertCommand.Parameters.Add("@Addr2", OleDbType.VarChar, 40, "Addr2")
		da.InsertCommand.Parameters.Add("@City", OleDbType.VarChar, 25, "City")
		da.InsertCommand.Parameters.Add("@State", OleDbType.VarChar, 3, "State")
		da.InsertCommand.Parameters.Add("@Zip", OleDbType.VarChar, 6, "Zip")
		da.InsertCommand.Parameters.Add("@MustW", OleDbType.VarChar, 8, "MustW")
		da.InsertCommand.Parameters.Add("@PreferW", OleDbType.VarChar, 8, "PreferW")
		da.InsertCommand.Parameters.Add("@MustO", OleDbType.VarChar, 8, "MustO")
		da.InsertCommand.Parameters.Add("@PreferO", OleDbType.VarChar, 8, "PreferO")
		da.InsertCommand.Parameters.Add("@Days", OleDbType.Integer, 5,"Days")
		da.InsertCommand.Parameters.Add("@Priority", OleDbType.Integer, 5,"Priority")
		da.InsertCommand.Parameters.Add("@Charge", OleDbType.Boolean, 1,"Charge")
		da.InsertCommand.Parameters.Add("@Bday", OleDbType.Date, 1,"Bday")
		' The ID that the database gives a new row is read back into the row as it is inserted.
		AddHandler da.RowUpdated, AddressOf DaRowUpdated
		
		da.DeleteCommand = New OleDbCommand("DELETE FROM Employee WHERE ID = @ID")
		da.DeleteCommand.Connection = conn
		da.DeleteCommand.Parameters.Add("@ID", OleDbType.Integer, 5,"ID")

		' Fill opens and closes conn itself and creates the table as Tables(0), with its columns
		' in SELECT order.
		da.Fill(ds)
		' With no rows, EmpIndex 0 already equals the row count, so the form starts on the blank
		' slot.
		If ds.Tables(0).Rows.Count > 0
			FillView
		End If
	End Sub
	
	Private Sub DaRowUpdated(sender As Object, e As OleDbRowUpdatedEventArgs)
		If e.StatementType = StatementType.Insert Then
			' The adapter keeps conn open while it raises this event, so the query runs on the
			' connection that did the insert, which @@IDENTITY needs; later UPDATE and DELETE
			' commands find the row by this ID.
			e.Row.Item("ID") = New OleDbCommand("SELECT @@IDENTITY", conn).ExecuteScalar
		End If
	End Sub

	Private Sub FillView()
		lblindex.Text = "Employee " & EmpIndex + 1
		' Columns are read by ordinal in SELECT order: 0 is ID and is not shown, 1 to 8 are the
		' text fields, 9 to 12 the four schedule fields, then 13 Days, 14 Priority, 15 Charge, 16
		' Bday.
		txtFirst.Text = ds.Tables(0).Rows(EmpIndex).Item(1).ToString
		txtLast.Text = ds.Tables(0).Rows(EmpIndex).Item(2).ToString
		txtphone.Text = ds.Tables(0).Rows(EmpIndex).Item(3).ToString
		txtaddr1.Text = ds.Tables(0).Rows(EmpIndex).Item(4).ToString
		txtaddr2.Text = ds.Tables(0).Rows(EmpIndex).Item(5).ToString
		txtCity.Text = ds.Tables(0).Rows(EmpIndex).Item(6).ToString
		txtState.Text = ds.Tables(0).Rows(EmpIndex).Item(7).ToString
		txtZip.Text = ds.Tables(0).Rows(EmpIndex).Item(8).ToString
		Dim Counter As Integer
		Dim blChecked As Boolean
		' Functions.FromRegForm gives the checked state for entry Counter from the stored field,
		' so each of the four lists needs at least seven entries.
		For Counter = 0 To 6
			blChecked = Functions.FromRegForm("MustWork", ds.Tables(0).Rows(EmpIndex).Item(9), Counter)
			chklstMustWork.SetItemChecked(Counter, blChecked)
			blChecked = Functions.FromRegForm("PreferWork", ds.Tables(0).Rows(EmpIndex).Item(10), Counter)
			chklstPreferWork.SetItemChecked(Counter, blChecked)
			blChecked = Functions.FromRegForm("MustOff", ds.Tables(0).Rows(EmpIndex).Item(11), Counter)
			ChkLstMustOff.SetItemChecked(Counter, blChecked)
			blChecked = Functions.FromRegForm("PreferOff", ds.Tables(0).Rows(EmpIndex).Item(12), Counter)
			chklstPreferOff.SetItemChecked(Counter, blChecked)
		Next
		' NumericUpDown.Value is a Decimal, hence CDec.
		UDDaysAweek.Value = CDec(ds.Tables(0).Rows(EmpIndex).Item(13))
		UDPriority.Value = CDec(ds.Tables(0).Rows(EmpIndex).Item(14))
		' Stored Charge False checks Yes and True checks No; BtnAddClick writes the same mapping
		' back, so a record round-trips unchanged.
		If ds.Tables(0).Rows(EmpIndex).Item(15) = False
			rdBtnNo.Checked = False
			rdBtnYes.Checked = True
		Else
			rdBtnNo.Checked = True
			rdBtnYes.Checked = False
		End If
		' A null birthday leaves the picker on whatever date it showed before.
		If Not IsDBNull(ds.Tables(0).Rows(EmpIndex).Item(16))
			DatePickBday.Value = ds.Tables(0).Rows(EmpIndex).Item(16)
		End If
		
	End Sub
	
	Public Sub BtnAddClick(sender As Object, e As EventArgs)
		' Validation runs before any row is touched, so a rejected save leaves the DataSet
		' unchanged.
		If Functions.CheckLists = True Then
			MessageBox.Show("Error F2.82: You can Not Select the same day In multiple fields, example: Monday ""Must Work"" and ""Must have Off"" can not both be selected.", "Error")
			Exit Sub
		Else
			If txtFirst.Text = "" or txtLast.Text = "" Then
				MessageBox.Show("Error F2.86: First and Last names must be entered at a minimum.","Error")
				Exit Sub
			End If
			Dim dr As DataRow
			' On the blank slot a new row is added at the end, so EmpIndex, equal to the old
			' count, now points at it and a second save edits it instead of adding again: with 3
			' rows and index 3, the save gives 4 rows with index 3 on the new one.
			If EmpIndex = ds.Tables(0).Rows.Count Then
				MessageBox.Show("Add")
				dr = ds.Tables(0).NewRow
				dr.Item("Addr1") = txtaddr1.Text
				dr.Item("Addr2") = txtaddr2.Text
				if rdbtnno.checked = False Then
					dr.Item("Charge") = False
				Else
					dr.Item("Charge") = True
				End If
				dr.Item("City") = txtCity.Text
				dr.Item("Days") = UDDaysAweek.Value
				dr.Item("Firstname") = txtFirst.Text
				dr.Item("Lastname") = txtLast.Text
				dr.Item("MustO") = Functions.ConvertToReg("MustOff")
				dr.Item("MustW") = Functions.ConvertToReg("MustWork")
				dr.Item("Phone") = txtphone.Text
				dr.Item("PreferO") = Functions.ConvertToReg("PreferOff")
				dr.Item("PreferW") = Functions.ConvertToReg("PreferWork")
				dr.Item("Priority") = UDPriority.Value
				dr.Item("State") = txtState.Text
				dr.Item("Zip") = txtZip.Text
				dr.item("Bday") = DatePickBday.Value
				ds.Tables(0).Rows.Add(dr)
			ElseIf EmpIndex < ds.Tables(0).Rows.Count Then
				dr = ds.Tables(0).Rows(EmpIndex)
				' BeginEdit and EndEdit apply the field changes as one edit and leave the row
				' Modified for the UpdateCommand.
				dr.BeginEdit
				dr.Item("Addr1") = txtaddr1.Text
				dr.Item("Addr2") = txtaddr2.Text
				if rdbtnno.checked = False Then
					dr.Item("Charge") = False
				Else
					dr.Item("Charge") = True
				End If
				dr.Item("City") = txtCity.Text
				dr.Item("Days") = UDDaysAweek.Value
				dr.Item("Firstname") = txtFirst.Text
				dr.Item("Lastname") = txtLast.Text
				dr.Item("MustO") = Functions.ConvertToReg("MustOff")
				dr.Item("MustW") = Functions.ConvertToReg("MustWork")
				dr.Item("Phone") = txtphone.Text
				dr.Item("PreferO") = Functions.ConvertToReg("PreferOff")
				dr.Item("PreferW") = Functions.ConvertToReg("PreferWork")
				dr.Item("Priority") = UDPriority.Value
				dr.Item("State") = txtState.Text
				dr.Item("Zip") = txtZip.Text
				dr.item("Bday") = DatePickBday.Value
				dr.EndEdit
			Else
				MessageBox.Show("Error F2.146: Indexing Error")
				Exit Sub
			End If
			
			' Update sends an Added row through InsertCommand and a Modified row through
			' UpdateCommand; AcceptChanges then marks every row Unchanged, so the next Update
			' resends nothing.
			da.update(ds)
			ds.AcceptChanges
		End If
	End Sub
	
	Public Sub BtnRemoveEmpClick(sender As Object, e As EventArgs)
		' The blank slot has no row to delete.
		If EmpIndex >= ds.Tables(0).Rows.Count Then
			Exit Sub
		End If
		Dim dr As DataRow
		dr = ds.Tables(0).Rows(EmpIndex)
		' Delete only marks the row; it leaves Rows once Update runs DeleteCommand and the changes
		' are accepted, which is why the count is read afterwards.
		dr.Delete
		
		da.update(ds)
		ds.AcceptChanges
		If ds.Tables(0).Rows.Count = 0 Then
			ClearView()
			EmpIndex = 0
		Else
			' Steps back one so the index stays in range: with 3 rows, deleting index 2 leaves 2
			' rows and shows index 1, while deleting index 0 stays at 0, now on the old second
			' row.
			If EmpIndex > 0 Then
				EmpIndex -= 1
			End If
			FillView()
		End If
	End Sub
	
	Public Sub BtnRightClick(sender As Object, e As EventArgs)
		' Moving past the last row lands on the blank slot (index equal to count) instead of
		' stopping; the message shows only from that slot, and with an empty table index 0 fails
		' both tests and gets the message.
		If EmpIndex < ds.Tables(0).Rows.Count -1 Then
			EmpIndex  += 1
			FillView()
		ElseIf EmpIndex = ds.Tables(0).Rows.Count -1 Then
			EmpIndex += 1
			ClearView()
		Else
			MessageBox.Show("You're already at the last record.")
		End If
	End Sub
	
	Public Sub BtnLeftClick(sender As Object, e As EventArgs)
		If EmpIndex > 0 Then
			EmpIndex  -= 1
			FillView()
		Else
			MessageBox.Show("You're already at the first record.")
		End If
	End Sub
	
	Public Sub BtnFirstClick(sender As Object, e As EventArgs)
		' With no rows, index 0 is the blank slot and the current view is left as it is.
		EmpIndex = 0
		If ds.Tables(0).Rows.Count > 0 Then
			FillView
		End If
	End Sub
	
	Public Sub BtnLastClick(sender As Object, e As EventArgs)
		' Goes to the blank slot after the last row, not to the last row itself: with 5 rows the
		' label reads "Employee 6".
		EmpIndex = ds.Tables(0).Rows.Count
		ClearView()
	End Sub
	
	Private Sub ClearView()
		' The label counts from 1, so the blank slot reads one past the last employee.
		lblindex.Text = "Employee " & EmpIndex + 1
		txtFirst.Clear
		txtLast.Clear
		txtphone.Clear
		txtaddr1.Clear
		txtaddr2.Clear
		txtCity.Clear
		txtState.Clear
		txtZip.Clear
		For Counter As Integer = 0 To 6
			chklstMustWork.SetItemChecked(Counter, False)
			chklstPreferWork.SetItemChecked(Counter, False)
			ChkLstMustOff.SetItemChecked(Counter, False)
			chklstPreferOff.SetItemChecked(Counter, False)
		Next
		' Defaults for a new employee: 3 days, priority 5, birthday 25 years back.
		UDDaysAweek.Value = 3
		UDPriority.Value = 5
		DatePickBday.Value = Now.AddYears(-25)
	End Sub
	
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		Me.InitializeComponent()
	End Sub
	

End Class
