Imports System.Reflection
Imports Achill

''' <summary>
''' Each test gets a fresh practice: sAppData with the schema's database and its rows, Settings.ini,
''' a source folder with one order and an empty target folder. Forms are opened as the program
''' opens them (default instances) and are thrown away after the test.
''' </summary>
Public MustInherit Class Practice
    Implements IDisposable

    ''' <summary>
    ''' Folder of the test assembly, with a trailing slash; the constructor reads the schema script
    ''' Achill.sql from it.
    ''' </summary>
    Protected ReadOnly sBin As String = Path.GetDirectoryName(GetType(Practice).Assembly.Location) & "/"
    ''' <summary>
    ''' A new GUID in "N" form (no hyphens) gives each test its own temporary folder, so no test
    ''' sees another's files.
    ''' </summary>
    Protected ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "achill-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Each line is a three-digit length, a four-digit field and the content; the length counts the
    ''' CRLF, e.g. "0193101Mustermann" is 3 + 4 + 10 + 2 = 19.
    ''' </summary>
    Protected ReadOnly sOrder As String = "01380006302" & vbCrLf & "014300012345" & vbCrLf & "0193101Mustermann" & vbCrLf & "0123102Max" & vbCrLf

    ''' <summary>
    ''' Module fields such as sAppData and sGDT are shared by every test in the process, so each is
    ''' set again here before the program can read stale values.
    ''' </summary>
    Protected Sub New()
        Directory.CreateDirectory(sDir & "/src")
        Directory.CreateDirectory(sDir & "/dst")
        File.WriteAllText(sDir & "/src/order.gdt", sOrder)
        sAppData = sDir
        sGDT = Nothing
        Ini("General", "GDTSourcePath", sDir & "\src\")
        Ini("General", "GDTTargetPath", sDir & "\dst")
        Ini("General", "Token", "AB")

        ' InitDB opens the database in sAppData, so sAppData must already point at sDir.
        InitDB()
        cmd.CommandText = File.ReadAllText(sBin & "Achill.sql")
        cmd.ExecuteNonQuery()
        cmd.CommandText = "INSERT INTO tblBodypart VALUES (?, ?, ?, ?)"
        ' Each row fills the table's columns in order, with the show flag last, so Schädel starts
        ' hidden and the main window lists three of the four parts.
        For Each oRow As Object() In New Object()() {New Object() {"Knie", "KN", "F1", True}, New Object() {"Hand", "HD", "F2", True}, New Object() {"Schädel", "SC", "F3", False}, New Object() {"Becken", "BE", "F4", True}}
            cmd.Parameters.Clear()
            For Each oValue As Object In oRow
                ' The name is ignored: each value fills the next ? of the INSERT.
                cmd.Parameters.AddWithValue("?", oValue)
            Next
            cmd.ExecuteNonQuery()
        Next
        ' con is module-wide and each InitDB replaces it, so it is closed here before the program
        ' opens its own.
        con.Close()
    End Sub

    Protected Sub Ini(ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
        IniSchreiben(sDir & "/Settings.ini", sSection, sKey, sValue)
    End Sub

    ''' <summary>
    ''' "(fehlt)" as the default lets a test tell a missing key from an empty value.
    ''' </summary>
    Protected Function IniValue(ByVal sSection As String, ByVal sKey As String) As String
        Return IniLesen(sDir & "/Settings.ini", sSection, sKey, "(fehlt)", 1024)
    End Function

    Protected Function Log() As String
        ' Empty when nothing has been logged.
        Return If(File.Exists(sDir & "/Achill.log"), File.ReadAllText(sDir & "/Achill.log"), "")
    End Function

    Protected Function Results() As String()
        ' One string per file written to the target folder, in the order Directory.GetFiles
        ' returns.
        Return Directory.GetFiles(sDir & "/dst").Select(Function(sFile) File.ReadAllText(sFile)).ToArray()
    End Function

    ''' <summary>Opens the main window as My.Application does and returns the messages it shows.</summary>
    Protected Function StartMain(Optional ByRef frmStarted As frmMain = Nothing) As List(Of String)
        ' Dropping the default instance makes the next read build a new frmMain, whose Load reads
        ' Settings.ini and the database again.
        Global.Achill.My.MyProject.Forms.frmMain = Nothing
        frmStarted = Global.Achill.My.MyProject.Forms.frmMain
        Dim frm As frmMain = frmStarted
        Return Answering(Sub() frm.Show())
    End Function

    Protected Function Bodyparts(ByVal lvw As ListView) As String()
        Return lvw.Items.Cast(Of ListViewItem).Select(Function(lvwItem) lvwItem.Text).ToArray()
    End Function

    Protected Sub DoubleClick(ByVal lvw As ListView, ByVal sText As String)
        ' Throws if no item has that text. OnDoubleClick is protected, so reflection raises the
        ' event the way a real double-click would.
        lvw.Items.Cast(Of ListViewItem).First(Function(lvwItem) lvwItem.Text = sText).Selected = True
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lvw, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the action while a timer answers each showing of a modal dialog: a message box is recorded
    ''' and closed, any other form goes to onForm, which must close it.
    ''' </summary>
    Protected Function Answering(ByVal action As Action, Optional ByVal onForm As Action(Of Form) = Nothing) As List(Of String)
        Dim lstMessages As New List(Of String)
        Dim lstAnswered As New List(Of Form)
        Dim exAnswer As Exception = Nothing
        Dim tmrAnswer As New Timer With {.Interval = 50}
        AddHandler tmrAnswer.Tick, Sub()
                                       ' Forms that were hidden, such as the reused frmLogin, are
                                       ' forgotten here, so a later showing is answered again.
                                       lstAnswered.RemoveAll(Function(frm) frm.Visible = False)
                                       For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If frm.Modal = False OrElse frm.Visible = False OrElse lstAnswered.Contains(frm) Then Continue For
                                           lstAnswered.Add(frm)
                                           If frm.GetType().Name = "MessageBoxForm" Then
                                               ' The text comes from a private field of Mono's
                                               ' message box form.
                                               lstMessages.Add(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))
                                               frm.Close()
                                           Else
                                               ' Mono's timer doesn't tick while its handler runs, so the
                                               ' answer runs after it, free to open further dialogs.
                                               frm.BeginInvoke(Sub()
                                                                   Try
                                                                       onForm(frm)
                                                                   Catch ex As Exception
                                                                       exAnswer = ex
                                                                       frm.Close()
                                                                   End Try
                                                               End Sub)
                                           End If
                                       Next
                                   End Sub
        tmrAnswer.Start()
        Try
            action()
        Finally
            ' The timer is disposed even when action throws, so it cannot answer dialogs in a
            ' later test.
            tmrAnswer.Dispose()
        End Try
        If exAnswer IsNot Nothing Then Throw exAnswer
        Return lstMessages
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' frmBodyparts is missing here because frmLogin creates and disposes it itself.
        Global.Achill.My.MyProject.Forms.frmMain = Nothing
        Global.Achill.My.MyProject.Forms.frmOptions = Nothing
        Global.Achill.My.MyProject.Forms.frmLogin = Nothing
    End Sub

End Class
