Public Class MainForm
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim strTempLocation As String
        Dim AssemblyFile As Reflection.Assembly 'So the filepath may be read
        'Define the path of the data file (in MODULES)
        AssemblyFile = Reflection.Assembly.GetExecutingAssembly
        strTempLocation = AssemblyFile.Location
        ' InStrRev counts from 1, so its result equals the length up to and including the last
        ' backslash: "C:\App\x.exe" gives 7, keeping "C:\App\".
        strTempLocation = strTempLocation.Substring(0, InStrRev(AssemblyFile.Location, "\")) 'So now we have the path without the filename
        ' The kept trailing backslash separates folder and file name.
        Source = strTempLocation + "db1.mdb"
        
    End Sub
    Public Source As String



    Sub BtnEmpClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        F2emp.Show()

    End Sub
End Class
