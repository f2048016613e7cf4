Imports System.Windows.Forms

' What the tests share: answering the program's message boxes and dialogs, a new Dashboard.ddb and main window.
Public Module TestSupport
    Public ReadOnly strDir As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    Public ReadOnly strDashboard As String = strDir & "/Dashboard.ddb"

    ' Runs action and answers each modal window it shows with answer; gives the windows' captions.
    Public Function Answering(answer As Action(Of Form), action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using t As New Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                       captions.Add(f.Text)
                                       answer(f)
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return captions
    End Function

    ' Runs action and answers each modal window it shows with result.
    Public Function Answering(result As DialogResult, action As Action) As List(Of String)
        Return Answering(Sub(f) f.DialogResult = result, action)
    End Function

    ' Runs action and answers its modal windows: a file dialog gets strFile and Open, any other OK.
    Public Function Opening(strFile As String, action As Action) As List(Of String)
        Return Answering(Sub(f)
                             Dim all = Descendants(f).ToList()
                             Dim open = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open")
                             If open Is Nothing Then f.DialogResult = DialogResult.OK : Return
                             all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strFile
                             open.PerformClick()
                         End Sub, action)
    End Function

    ' Runs action and gives the exceptions that the message loop caught meanwhile (each ends the program).
    Public Function Caught(action As Action) As List(Of Exception)
        Dim errors As New List(Of Exception)
        Dim h As Threading.ThreadExceptionEventHandler = Sub(s, e) errors.Add(e.Exception)
        AddHandler Application.ThreadException, h
        Try
            action()
        Finally
            RemoveHandler Application.ThreadException, h
        End Try
        Return errors
    End Function

    Public Function Descendants(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ' A new Dashboard.ddb as Login makes it for the first user, demo.
    Public Sub NewDashboard(blnSamplePanels As Boolean)
        File.Delete(strDashboard)
        DashboardData._gstrUserName = "demo"
        Assert.True(AccessData.DashboardDatabaseCreate(strDir & "\Dashboard.ddb"))
        Assert.False(AccessData.DashboardDatabaseCreate(strDir & "\Dashboard.ddb"))
        Answering(If(blnSamplePanels, DialogResult.Yes, DialogResult.No), AddressOf AccessData.DashboardDatabaseCreateTables)
    End Sub

    ' The main window as the program starts it: its default instance, which the program's own code reaches; a new one
    ' (setting it to Nothing disposes one that an earlier test left open).
    Public Function MainWindow() As Dashboard
        Global.iGuide.My.MyProject.Forms.Dashboard = Nothing
        Return Global.iGuide.My.MyProject.Forms.Dashboard
    End Function

    ' Runs one statement with ? parameters on Dashboard.ddb.
    Public Sub Execute(strSQL As String, ParamArray values() As Object)
        Using conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDashboard)
            conn.Open()
            Dim cmd As OleDbCommand = conn.CreateCommand()
            cmd.CommandText = strSQL
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Module
