''' <summary>
''' Drives the program's own forms through their default instances (My.Forms), as the program
''' joins them, on a database made from the schema that ships with the program and holding two
''' employees.
''' </summary>
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own empty temporary file, which the constructor turns into the
    ''' database with the shipped schema script and which Dispose deletes afterwards.
    ''' </summary>
    Private ReadOnly Database As String = IO.Path.GetTempFileName

    ''' <summary>
    ''' The program's default form instances are shared between tests, so Dispose resets them and
    ''' each test starts with fresh forms.
    ''' </summary>
    Private Shared ReadOnly Property Forms As Global.CyviMex.My.MyProject.MyForms
        Get
            Return Global.CyviMex.My.MyProject.Forms
        End Get
    End Property

    Public Sub New()
        ' The schema script is read from the test binary's own folder, so it must be copied there,
        ' and all of it goes through one Sql call.
        Sql(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db1.sql")))
        ' ID is left out, so the database numbers the rows itself: 1 and 2 in insert order, which
        ' the tests' Employee 1 and Employee 2 and the expected ID 3 rely on.
        Const Insert As String = "INSERT INTO Employee(Firstname, Lastname, Phone, Addr1, Addr2, City, State, Zip, MustW, PreferW, MustO, PreferO, Days, Priority, Charge, Bday) VALUES(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Sql(Insert, "Ann", "Smith", "555-0101", "1 Main St", "Apt 2", "Springfield", "IL", "62701", "0100000", "0010000", "1000000", "0000001", 5, 7, True, #4/2/1980#)
        Sql(Insert, "Bob", "Jones", "555-0102", "2 Oak Ave", "", "Salem", "OR", "97301", "0000000", "0111110", "0000000", "1000001", 3, 5, False, #11/30/1975#)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting a default instance to Nothing drops it, so the next use of Forms creates a new
        ' form with no rows, position or edits carried over from this test.
        Forms.F2emp = Nothing
        Forms.MainForm = Nothing
        IO.File.Delete(Database)
    End Sub

    ' Runs SQL on the test's database, each ? taking the value of the same position.
    Private Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        ' Each call opens and closes its own connection, so the tests read what the forms'
        ' adapters have written, and no test connection stays open on the file.
        Using connection As New SqliteConnection("Data Source=" & Database), command As New SqliteCommand(text, connection)
            For Each value In values
                ' The parameters get no names: SQLite binds each nameless ? by position, so the
                ' values must come in the order of the placeholders.
                command.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            connection.Open()
            Dim table As New DataTable
            ' For the schema script, INSERT, UPDATE and DELETE the reader has no rows, so an empty
            ' table comes back, which those callers ignore.
            table.Load(command.ExecuteReader)
            Return table
        End Using
    End Function

    ' Opens the Employees form as the user does, from the main window's button.
    Private Function OpenEmployees() As Form
        ' Source is set before the click, so the Employees form that the click opens reads this
        ' test's file.
        Forms.MainForm.Source = Database
        Forms.MainForm.Show()
        Click(Forms.MainForm, "btnEmp")
        Return Forms.F2emp
    End Function

    ' Clicks a button. A message box that it opens is modal: a timer on this thread closes it, and
    ' what it said is returned. Mono's message box keeps its text in the field msgbox_text.
    Private Shared Function Click(ByVal form As Form, ByVal button As String) As List(Of String)
        Dim said As New List(Of String)
        ' The timer's ticks run on this thread inside the modal box's message loop, every 50 ms; a
        ' tick with no box open finds nothing to close.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' ToArray takes a snapshot first, since closing a form
                                       ' changes Application.OpenForms while the loop runs.
                                       For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToArray
                                           ' The texts are kept in the order the boxes close, so a
                                           ' click that shows two boxes returns both.
                                           said.Add(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            ' PerformClick returns only once the handler has finished, boxes included; leaving the
            ' Using block then disposes the timer, so it cannot close boxes of a later click.
            DirectCast(form.Controls(button), Button).PerformClick()
        End Using
        Return said
    End Function

    Private Shared Function Field(ByVal form As Form, ByVal name As String) As String
        ' Controls(name) looks only among the form's direct children.
        Return form.Controls(name).Text
    End Function

    ' The four day lists: Must Work, Prefers to Work, Must have off, Prefers Off.
    Private Shared ReadOnly DayLists As String() = {"chklstMustWork", "chklstPreferWork", "ChkLstMustOff", "chklstPreferOff"}

    ' The seven-digit codes of what the four day lists show.
    Private Shared Function Days(ByVal form As Form) As String()
        ' Item i ticked puts "1" at position i, so a list with only item 1 ticked gives "0100000",
        ' the first employee's MustW.
        Return DayLists.Select(
            Function(list) String.Concat(Enumerable.Range(0, 7).Select(Function(i) If(DirectCast(form.Controls(list), CheckedListBox).GetItemChecked(i), "1", "0")))).ToArray
    End Function

    Private Shared Sub Tick(ByVal form As Form, ByVal list As String, ByVal day As Integer, ByVal ticked As Boolean)
        ' Sets the check state in code, with the same result as a user's tick.
        DirectCast(form.Controls(list), CheckedListBox).SetItemChecked(day, ticked)
    End Sub

    Private Function Employees() As DataTable
        ' ORDER BY ID lets the tests take Rows(2) as the third-numbered employee.
        Return Sql("SELECT * FROM Employee ORDER BY ID")
    End Function

    <Fact>
    Public Sub StartShowsTheMainWindowAndClosingItEndsTheProgram()
        Dim title As String = Nothing
        ' The timer fires inside the program's message loop: once the main window is visible it
        ' records the title and the button text, then closes every open form, which ends Run.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       If Forms.MainForm.Visible Then title = Forms.MainForm.Text & " / " & Field(Forms.MainForm, "btnEmp")
                                       For Each open In Application.OpenForms.Cast(Of Form).ToArray
                                           open.Close()
                                       Next
                                   End Sub
            timer.Start()
            ' Starts the program with no command-line arguments through its own startup.
            Global.CyviMex.My.MyProject.Application.Run({})
        End Using
        Assert.Equal("EvriVo 3 / Edit Employee Data", title)
    End Sub

    <Fact>
    Public Sub OpeningShowsTheFirstEmployee()
        Dim f = OpenEmployees()
        Assert.Equal({"Employee 1", "Ann", "Smith", "555-0101", "1 Main St", "Apt 2", "Springfield", "IL", "62701"},
                     {"lblindex", "txtFirst", "txtLast", "txtphone", "txtaddr1", "txtaddr2", "txtCity", "txtState", "txtZip"}.Select(Function(c) Field(f, c)))
        Assert.Equal({"0100000", "0010000", "1000000", "0000001"}, Days(f))
        ' NumericUpDown.Value is a Decimal, hence the D suffix.
        Assert.Equal(5D, DirectCast(f.Controls("UDDaysAweek"), NumericUpDown).Value)
        Assert.Equal(7D, DirectCast(f.Controls("UDPriority"), NumericUpDown).Value)
        Assert.Equal(#4/2/1980#, DirectCast(f.Controls("DatePickBday"), DateTimePicker).Value)
    End Sub

    <Fact>
    Public Sub BrowsingMovesThroughTheRowsToABlankSlot()
        ' Bob has no birth date.
        Sql("UPDATE Employee SET Bday = NULL WHERE ID = ?", 2)
        Dim f = OpenEmployees()
        ' At the first record btnLeft only shows a message and stays where it is.
        Assert.Equal({"You're already at the first record."}, Click(f, "btnLeft"))
        Click(f, "BtnRight")
        Assert.Equal({"Employee 2", "Bob"}, {Field(f, "lblindex"), Field(f, "txtFirst")})
        Click(f, "BtnRight")
        ' After the two stored employees comes a blank third slot, numbered one past the last row,
        ' with every day list cleared.
        Assert.Equal({"Employee 3", ""}, {Field(f, "lblindex"), Field(f, "txtFirst")})
        Assert.Equal({"0000000", "0000000", "0000000", "0000000"}, Days(f))
        Assert.Equal({"You're already at the last record."}, Click(f, "BtnRight"))
        Click(f, "btnLeft")
        Assert.Equal({"Employee 2", "Bob"}, {Field(f, "lblindex"), Field(f, "txtFirst")})
        Click(f, "btnFirst")
        Assert.Equal({"Employee 1", "Ann"}, {Field(f, "lblindex"), Field(f, "txtFirst")})
        Click(f, "btnLast")
        Assert.Equal({"Employee 3", ""}, {Field(f, "lblindex"), Field(f, "txtFirst")})
        Assert.Equal({"0000000", "0000000", "0000000", "0000000"}, Days(f))
    End Sub

    <Fact>
    Public Sub RemoveDeletesTheShownEmployeeAndStepsBack()
        Dim f = OpenEmployees()
        Click(f, "BtnRight")
        Click(f, "btnRemoveEmp")
        ' Only the second employee is removed from the database, and the form steps back to the
        ' first.
        Assert.Equal({"Ann"}, Employees.Rows.Cast(Of DataRow).Select(Function(r) r("Firstname")))
        Assert.Equal({"Employee 1", "Ann"}, {Field(f, "lblindex"), Field(f, "txtFirst")})
    End Sub

    <Fact>
    Public Sub AddOnTheBlankSlotInsertsANewEmployee()
        Dim f = OpenEmployees()
        Click(f, "btnLast")
        f.Controls("txtFirst").Text = "Cara"
        f.Controls("txtLast").Text = "Diaz"
        Tick(f, "chklstMustWork", 1, True)
        Assert.Equal({"Add"}, Click(f, "btnAdd"))
        Dim added = Employees.Rows(2)
        ' Neither Days nor Priority was set on the form, yet the new row is expected to hold 3 and
        ' 5.
        Assert.Equal({"3", "Cara", "Diaz", "", "0100000", "0000000", "0000000", "0000000", "3", "5"},
                     {"ID", "Firstname", "Lastname", "City", "MustW", "PreferW", "MustO", "PreferO", "Days", "Priority"}.Select(Function(c) added(c).ToString))

        ' With the last employee removed before the form opens, the database numbers the next one 4
        ' and the form's table 3: the added employee is then changed and removed under 4.
        Forms.F2emp = Nothing
        Sql("DELETE FROM Employee WHERE ID = ?", 3)
        f = OpenEmployees()
        Click(f, "btnLast")
        f.Controls("txtFirst").Text = "Dan"
        f.Controls("txtLast").Text = "Eng"
        Tick(f, "chklstPreferOff", 0, True)
        Assert.Equal({"Add"}, Click(f, "btnAdd"))
        f.Controls("txtCity").Text = "Tulsa"
        ' A second Add on the same slot shows no message and writes to the row just inserted,
        ' which is looked up under ID 4.
        Assert.Empty(Click(f, "btnAdd"))
        Assert.Equal({"4", "Tulsa", "1000000"}, {"ID", "City", "PreferO"}.Select(Function(c) Employees.Rows(2)(c).ToString))
        Click(f, "btnRemoveEmp")
        Assert.Equal({"Ann", "Bob"}, Employees.Rows.Cast(Of DataRow).Select(Function(r) r("Firstname")))
    End Sub

    <Fact>
    Public Sub AddModifiesTheShownEmployee()
        Dim f = OpenEmployees()
        f.Controls("txtCity").Text = "Chicago"
        DirectCast(f.Controls("rdBtnYes"), RadioButton).Checked = True
        Assert.Empty(Click(f, "btnAdd"))
        Assert.Equal({"Chicago", "Salem"}, Employees.Rows.Cast(Of DataRow).Select(Function(r) r("City")))
        ' The form is dropped so that the new one reads the stored row rather than the old form's
        ' table.
        Forms.F2emp = Nothing
        f = OpenEmployees()
        Assert.Equal("Chicago", Field(f, "txtCity"))
        Assert.True(DirectCast(f.Controls("rdBtnYes"), RadioButton).Checked)
    End Sub

    <Fact>
    Public Sub AddRefusesBadDaysAndMissingNamesAndWritesNothing()
        Dim f = OpenEmployees()
        Dim before = Employees()
        f.Controls("txtFirst").Text = ""
        Assert.Equal({"Error F2.86: First and Last names must be entered at a minimum."}, Click(f, "btnAdd"))
        f.Controls("txtFirst").Text = "Ann"
        ' With every box cleared all four codes are zero, and the form refuses that with the same
        ' F2.82 message as a clash.
        For Each list In DayLists
            For day = 0 To 6
                Tick(f, list, day, False)
            Next
        Next
        Dim f282 = "Error F2.82: You can Not Select the same day In multiple fields, example: Monday ""Must Work"" and ""Must have Off"" can not both be selected."
        Assert.Equal({f282}, Click(f, "btnAdd"))
        Tick(f, "chklstMustWork", 1, True)
        ' The same day in Must Work and Must have Off.
        Tick(f, "ChkLstMustOff", 1, True)
        Assert.Equal({f282}, Click(f, "btnAdd"))
        ' The clash between Must Work and Must have Off is still there, so this Add is refused
        ' too.
        Tick(f, "chklstPreferWork", 1, True)
        Assert.Equal({f282}, Click(f, "btnAdd"))
        ' Each row's values are compared with the snapshot taken before the clicks, which shows
        ' that none of the refused Adds wrote anything.
        Assert.Equal(before.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray), Employees.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray))
    End Sub
End Class
