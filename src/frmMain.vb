' Turns a waiting GDT order from the source folder into one or more GDT result files carrying
' modality, body part, accession number, comment and token fields. On load the form fills the body
' part list from tblBodypart, reads its settings from Settings.ini in sAppData, maps network
' drives where set, and shows patient ID and name from the first file matching the suffix. The
' user picks a modality, which Enable keeps in bMod and sMod, and double-clicks body parts into
' the second list, while iCount tracks its rows. btnOK_Click re-reads the order into sText,
' appends lines built by CreateGDTLine, writes them to the target folder or sends them over PARIS,
' then deletes the order and closes. btnView_Click instead moves the order into the view folder
' and starts the interpreter on it.
Imports System.IO
Imports System.Data.OleDb


Public Class frmMain

    Private Sub EinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinstellungenToolStripMenuItem.Click

        ' frmOptions opens modally through its default instance, so this handler waits until that
        ' form closes.
        frmOptions.ShowDialog()
    End Sub

    Private Sub frmMain_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        Me.BringToFront()
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Both lists have three columns: the visible name and two zero-width columns that hold the
        ' Konica abbreviation and the DR-Factory code as subitems 1 and 2, which the double-click
        ' handler and btnOK_Click read back by index.
        With lvwBodyparts

            .Columns.Clear()
            .Items.Clear()
            .FullRowSelect = True
            .View = View.Details
            .Columns.Add("Körperteile", 749)
            .Columns.Add("Konica", 0)
            .Columns.Add("DRFactory", 0)

        End With

        With lvwAddBodyparts

            .Columns.Clear()
            .Items.Clear()
            .FullRowSelect = True
            .View = View.Details
            .Columns.Add("Hinzugefügte Körperteile", 749)
            .Columns.Add("Konica", 0)
            .Columns.Add("DRFactory", 0)

        End With

        InitDB()
        ' Only body parts flagged f_Show are listed, sorted by name; the reader fills f_Name,
        ' f_Konica and f_Factory in the same order as the three columns.
        cmd.CommandText = "SELECT * FROM tblBodypart WHERE f_Show = True ORDER BY f_Name"

        Dim rsTemp As OleDbDataReader
        Dim lvwItem As ListViewItem

        Try
            rsTemp = cmd.ExecuteReader()

            lvwBodyparts.Items.Clear()

            Do While rsTemp.Read

                lvwItem = lvwBodyparts.Items.Add(rsTemp("f_Name").ToString)
                lvwItem.SubItems.Add(rsTemp("f_Konica").ToString)
                lvwItem.SubItems.Add(rsTemp("f_Factory").ToString)

            Loop

            rsTemp.Close()

            con.Close()

        Catch ex As Exception
            ' A failing query closes the connection, shows the message and leaves the load early,
            ' so none of the settings below are read.
            con.Close()
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' An empty Settings.ini is created on first start so the reads below find a file.
        If IO.File.Exists(sAppData & "\Settings.ini") = False Then
            IO.File.Create(sAppData & "\Settings.ini").Close()
        End If

        sSuffix = IniLesen(sAppData & "\Settings.ini", "General", "Suffix", "gdt", 1024)

        sGDTSource = IniLesen(sAppData & "\Settings.ini", "General", "GDTSourcePath", "", 1024)
        sGDTTarget = IniLesen(sAppData & "\Settings.ini", "General", "GDTTargetPath", "", 1024)

        bAcc = IniLesen(sAppData & "\Settings.ini", "General", "Acc", "False", 1024)
        sAccNum = IniLesen(sAppData & "\Settings.ini", "General", "AccessionNumber", "", 1024)

        bKonica = IniLesen(sAppData & "\Settings.ini", "General", "Konica", "False", 1024)
        bDRFactory = IniLesen(sAppData & "\Settings.ini", "General", "DR-Factory", "True", 1024)
        bOneGDT = IniLesen(sAppData & "\Settings.ini", "General", "OneGDT", "False", 1024)

        sToken = IniLesen(sAppData & "\Settings.ini", "General", "Token", "", 1024)

        bSourceNet = IniLesen(sAppData & "\Settings.ini", "General", "SourceNet", "False", 1024)
        bTargetNet = IniLesen(sAppData & "\Settings.ini", "General", "TargetNet", "False", 1024)
        sSourceNet = IniLesen(sAppData & "\Settings.ini", "General", "SourceNetChar", "", 1024)
        sTargetNet = IniLesen(sAppData & "\Settings.ini", "General", "TargetNetChar", "", 1024)
        sUsernameSource = IniLesen(sAppData & "\Settings.ini", "General", "UsernameSource", "", 1024)
        sPasswordSource = Entschluesseln(IniLesen(sAppData & "\Settings.ini", "General", "PasswordSource", "", 1024))
        sUsernameTarget = IniLesen(sAppData & "\Settings.ini", "General", "UsernameTarget", "", 1024)
        sPasswordTarget = Entschluesseln(IniLesen(sAppData & "\Settings.ini", "General", "PasswordTarget", "", 1024))

        sViewPath = IniLesen(sAppData & "\Settings.ini", "View", "ViewPath", "", 1024)
        sViewInterpreter = IniLesen(sAppData & "\Settings.ini", "View", "Interpreter", "", 1024)

        ' sCommentField is the field identifier under which both writers put the comment; with
        ' 6227 as given here it equals the identifier WriteGDT uses for the body part name.
        sCommentField = IniLesen(sAppData & "\Settings.ini", "General", "CommentField", "6227", 1024)

        'Paris
        isParis = IniLesen(sAppData & "\Settings.ini", "Paris", "UseParis", "False", 1024)

        parisIP = IniLesen(sAppData & "\Settings.ini", "Paris", "IP", "", 1024)
        parisPort = IniLesen(sAppData & "\Settings.ini", "Paris", "Port", "", 1024)

        ' Empty user names and passwords become Nothing before they reach MapDrive, so an unset
        ' value is passed as no value rather than as an empty string.
        If Len(sUsernameSource) = 0 Then sUsernameSource = Nothing
        If Len(sPasswordSource) = 0 Then sPasswordSource = Nothing
        If Len(sUsernameTarget) = 0 Then sUsernameTarget = Nothing
        If Len(sPasswordTarget) = 0 Then sPasswordTarget = Nothing

        sMod1 = IniLesen(sAppData & "\Settings.ini", "Modality", "Modality1", "Scan", 1024)
        sMod2 = IniLesen(sAppData & "\Settings.ini", "Modality", "Modality2", "Röntgen", 1024)
        sMod3 = IniLesen(sAppData & "\Settings.ini", "Modality", "Modality3", "Modalität 3", 1024)
        sMod4 = IniLesen(sAppData & "\Settings.ini", "Modality", "Modality4", "Modalität 4", 1024)
        sMod5 = IniLesen(sAppData & "\Settings.ini", "Modality", "Modality5", "Modalität 5", 1024)
        sMod6 = IniLesen(sAppData & "\Settings.ini", "Modality", "Modality6", "Modalität 6", 1024)

        bMod1 = IniLesen(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts1", "True", 1024)
        bMod2 = IniLesen(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts2", "False", 1024)
        bMod3 = IniLesen(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts3", "False", 1024)
        bMod4 = IniLesen(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts4", "False", 1024)
        bMod5 = IniLesen(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts5", "False", 1024)
        bMod6 = IniLesen(sAppData & "\Settings.ini", "Modality", "WithoutBodyparts6", "False", 1024)

        ' Setting the text raises txtToken_TextChanged when it differs, which writes the same
        ' token back to Settings.ini.
        txtToken.Text = sToken

        rdbMod1.Text = sMod1
        rdbMod2.Text = sMod2
        rdbMod3.Text = sMod3
        rdbMod4.Text = sMod4
        rdbMod5.Text = sMod5
        rdbMod6.Text = sMod6

        Me.Text = "Achill Version " & My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString & "." & My.Application.Info.Version.Build.ToString

        ' iCount mirrors the number of rows in lvwAddBodyparts and starts at zero because that
        ' list was just cleared.
        iCount = 0

        ' Modality 2 is preselected; when it is configured without body parts the list is locked
        ' and Übernehmen is enabled directly here.
        rdbMod2.Checked = True

        If bMod2 = True Then
            lvwBodyparts.Enabled = False
            btnOK.Enabled = True
        End If


        ' Focus goes to the search box so typing at once jumps through the body part list.
        txtBodypart.Select()

        ' Without a source path there is no order to show, so loading stops here without a
        ' message.
        If Len(sGDTSource) = 0 Then

            Exit Sub

        Else
            ' Trailing backslashes are removed before MapDrive gets the paths, and one is added
            ' back to the source path afterwards for the file search; for example C:\Orders\ is
            ' passed as C:\Orders and searched as C:\Orders\.
            If sGDTSource.EndsWith("\") = True Then sGDTSource = TextLeft(sGDTSource, Len(sGDTSource) - 1)
            If sGDTTarget.EndsWith("\") = True Then sGDTTarget = TextLeft(sGDTTarget, Len(sGDTTarget) - 1)

            If bSourceNet = True Then
                MapDrive(sSourceNet & ":", sGDTSource, sUsernameSource, sPasswordSource)
            End If

            If bTargetNet = True Then
                MapDrive(sTargetNet & ":", sGDTTarget, sUsernameTarget, sPasswordTarget)
            End If

            If sGDTSource.EndsWith("\") = False Then
                sGDTSource = sGDTSource & "\"
            End If

            Try
                ' Only the top level of the source folder is searched for the configured suffix;
                ' the first match is shown through ReadGDT and ends the load, so the message below
                ' appears only when nothing matches or the search throws and is logged.
                For Each File As String In My.Computer.FileSystem.GetFiles(sGDTSource, FileIO.SearchOption.SearchTopLevelOnly, "*." & sSuffix)
                    sGDT = File
                    ReadGDT()
                    Exit Sub
                Next
            Catch ex As Exception
                modFunctions.EventHandler("Error", ex.Message.ToString & " - frmMain - frmMain_Load")
            End Try

            MessageBox.Show("GDT-File wurde nicht gefunden.", "Hinweis")

            Exit Sub

        End If

    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click

        Me.Close()
    End Sub

    Private Sub txtToken_TextChanged(sender As Object, e As EventArgs) Handles txtToken.TextChanged

        ' Each keystroke stores the token at once in sToken and in Settings.ini, so it is kept for
        ' the next start without a separate save.
        sToken = txtToken.Text.ToString
        IniSchreiben(sAppData & "\Settings.ini", "General", "Token", txtToken.Text.ToString)

    End Sub

    ''' <summary>
    ''' Keeps the chosen modality for WriteGDT and btnOK_Click. A modality without body parts
    ''' switches the body part list off and Übernehmen on; any other leaves Übernehmen on only
    ''' while body parts are added.
    ''' </summary>
    Sub Enable(ByVal bWithoutBodyparts As Boolean, ByVal sModality As String)

        bMod = bWithoutBodyparts
        sMod = sModality

        If bWithoutBodyparts = True Then
            lvwBodyparts.Enabled = False
            btnOK.Enabled = True
        Else
            lvwBodyparts.Enabled = True
            btnOK.Enabled = (iCount > 0)
        End If

    End Sub

    ''' <summary>
    ''' Each radio button hands its own pair of modality settings to Enable.
    ''' </summary>
    Private Sub rdbMod1_CheckedChanged(sender As Object, e As EventArgs) Handles rdbMod1.CheckedChanged

        Enable(bMod1, sMod1)
    End Sub

    Private Sub rdbMod2_CheckedChanged(sender As Object, e As EventArgs) Handles rdbMod2.CheckedChanged

        Enable(bMod2, sMod2)
    End Sub

    Private Sub rdbMod3_CheckedChanged(sender As Object, e As EventArgs) Handles rdbMod3.CheckedChanged

        Enable(bMod3, sMod3)
    End Sub

    Private Sub rdbMod4_CheckedChanged(sender As Object, e As EventArgs) Handles rdbMod4.CheckedChanged

        Enable(bMod4, sMod4)
    End Sub

    Private Sub rdbMod5_CheckedChanged(sender As Object, e As EventArgs) Handles rdbMod5.CheckedChanged

        Enable(bMod5, sMod5)
    End Sub

    Private Sub rdbMod6_CheckedChanged(sender As Object, e As EventArgs) Handles rdbMod6.CheckedChanged

        Enable(bMod6, sMod6)
    End Sub

    Private Sub lvwBodyparts_DoubleClick(sender As Object, e As EventArgs) Handles lvwBodyparts.DoubleClick

        Dim lvwItem As ListViewItem

        ' All three columns are copied so the added row keeps the hidden Konica and DR-Factory
        ' values; nothing stops the same body part from being added twice, and each addition
        ' counts in iCount.
        lvwItem = lvwAddBodyparts.Items.Add(lvwBodyparts.SelectedItems(0).Text.ToString)
        lvwItem.SubItems.Add(lvwBodyparts.SelectedItems(0).SubItems(1).Text.ToString)
        lvwItem.SubItems.Add(lvwBodyparts.SelectedItems(0).SubItems(2).Text.ToString)

        iCount = iCount + 1

        ' Übernehmen turns on as soon as one body part is in the list.
        btnOK.Enabled = True

    End Sub

    Private Sub lvwAddBodyparts_DoubleClick(sender As Object, e As EventArgs) Handles lvwAddBodyparts.DoubleClick

        lvwAddBodyparts.SelectedItems(0).Remove()

        ' Keeps iCount equal to the number of rows left in lvwAddBodyparts.
        iCount = iCount - 1

        ' With no body part left, Übernehmen stays on only for a modality without body parts.
        If iCount = 0 Then btnOK.Enabled = bMod

    End Sub

    Private Sub txtBodypart_TextChanged(sender As Object, e As EventArgs) Handles txtBodypart.TextChanged

        ' FindItemWithText returns the first row whose text starts with the typed text; that row
        ' is scrolled to the top and selected.
        Dim lvwItem As ListViewItem = Me.lvwBodyparts.FindItemWithText(Me.txtBodypart.Text.ToString)
        If lvwItem IsNot Nothing Then
            Me.lvwBodyparts.TopItem = lvwItem
            lvwItem.Selected = True
        End If

    End Sub

    ''' <summary>
    ''' Loads the whole order into sText, which WriteGDT and WriteGDTWithoutBodyparts then extend,
    ''' and shows patient data from it. Each GDT line has three length digits, a four-digit field
    ''' identifier and the content from position 7; 3000 is the patient number, 3101 the surname and
    ''' 3102 the first name, which is appended to the label. A 3102 line before 3101 is overwritten,
    ''' and every line needs at least seven characters or Substring throws.
    ''' </summary>
    Sub ReadGDT()

        Dim iLine As Integer

        iLine = 0

        ' Both reads use the system default code page, the same encoding the writers below use, so
        ' the appended text matches the original content.
        sText = System.IO.File.ReadAllText(sGDT, System.Text.Encoding.Default)
        Dim sLine As String() = System.IO.File.ReadAllLines(sGDT, System.Text.Encoding.Default)

        Do While iLine <= sLine.Length - 1
            If sLine(iLine).Substring(3, 4) = "3000" Then
                lblID.Text = "ID: " & sLine(iLine).Substring(7)
            ElseIf sLine(iLine).Substring(3, 4) = "3102" Then
                lblName.Text &= " " & sLine(iLine).Substring(7)
            ElseIf sLine(iLine).Substring(3, 4) = "3101" Then
                lblName.Text = "Name: " & sLine(iLine).Substring(7)
            End If
            iLine += 1
        Loop

    End Sub

    ''' <summary>
    ''' Appends modality, comment and token to the order text and writes the result as one file; an
    ''' empty value drops out because CreateGDTLine returns an empty string for it.
    ''' </summary>
    Sub WriteGDTWithoutBodyparts()

        sText &= CreateGDTLine("8402", sMod)
        sText &= CreateGDTLine(sCommentField, sComment)
        sText &= CreateGDTLine("8315", sToken)

        If isParis Then

            ' The file is first written into the source folder under a GUID name, sent with
            ' PUT_FILE to the target path, then removed locally, also when sending throws, so that
            ' a later search for the suffix cannot take it for an order.
            Dim dateiname As String = NewGUID()

            Dim sw As New StreamWriter(sGDTSource & dateiname & ".gdt", False, System.Text.Encoding.Default)
            sw.Write(sText)
            sw.Close()

            Dim paris As PARISClient.PARISClient

            Try
                ' An empty or malformed IP or port makes Parse throw; Finally still removes the
                ' local copy, and the exception reaches btnOK_Click, which logs it, so the order
                ' is neither deleted nor the form closed.
                paris = New PARISClient.PARISClient(New System.Net.IPEndPoint(System.Net.IPAddress.Parse(parisIP), Int32.Parse(parisPort)), 30000)

                ' ### PARIS 8 Variante ###
                paris.ExecuteCommand("PUT_FILE", sGDTTarget & dateiname & ".gdt", File.ReadAllBytes(sGDTSource & dateiname & ".gdt"))

            Finally
                If System.IO.File.Exists(sGDTSource & dateiname & ".gdt") Then
                    System.IO.File.Delete(sGDTSource & dateiname & ".gdt")
                End If
            End Try
        Else
            ' Without PARIS the file goes straight into the target folder under a fresh GUID name,
            ' always with the extension .gdt whatever suffix is configured for reading.
            Dim sw As New StreamWriter(sGDTTarget & NewGUID() & ".gdt", False, System.Text.Encoding.Default)
            sw.Write(sText)
            sw.Close()
        End If
    End Sub

    ''' <summary>
    ''' Appends one order's fields for the given body part to sText and writes them like
    ''' WriteGDTWithoutBodyparts. In Konica mode the abbreviation goes under 8751, otherwise the
    ''' DR-Factory code goes under 8750; the name goes under both 6227 and 5015. With the comment
    ''' field at 6227 the comment becomes a second 6227 line after the body part.
    ''' </summary>
    Sub WriteGDT(ByVal sBodypart As String, ByVal sBodypartAbk As String, ByVal sFactory As String)

        sText &= CreateGDTLine("8402", sMod)


        If bKonica = True Then
            sText &= CreateGDTLine("8751", sBodypartAbk)
        Else
            sText &= CreateGDTLine("8750", sFactory)
        End If

        sText &= CreateGDTLine("6227", sBodypart)
        sText &= CreateGDTLine("5015", sBodypart)

        ' With accession numbers on, each call advances the stored counter, so every written file
        ' gets its own number, such as the prefix followed by 0000042.
        If bAcc = True Then
            WriteAccNumDat()
            sText &= CreateGDTLine("4100", sAccNum & sAccNumDat)
        End If

        sText &= CreateGDTLine(sCommentField, sComment)
        sText &= CreateGDTLine("8315", sToken)

        If isParis Then

            ' The PARIS path matches the one in WriteGDTWithoutBodyparts: a temporary file in the
            ' source folder, PUT_FILE to the target path, and local deletion in Finally.
            Dim dateiname As String = NewGUID()

            Dim sw As New StreamWriter(sGDTSource & dateiname & ".gdt", False, System.Text.Encoding.Default)
            sw.Write(sText)
            sw.Close()

            Dim paris As PARISClient.PARISClient

            Try
                paris = New PARISClient.PARISClient(New System.Net.IPEndPoint(System.Net.IPAddress.Parse(parisIP), Int32.Parse(parisPort)), 30000)

                ' ### PARIS 8 Variante ###
                paris.ExecuteCommand("PUT_FILE", sGDTTarget & dateiname & ".gdt", File.ReadAllBytes(sGDTSource & dateiname & ".gdt"))

            Finally
                If System.IO.File.Exists(sGDTSource & dateiname & ".gdt") Then
                    System.IO.File.Delete(sGDTSource & dateiname & ".gdt")
                End If
            End Try
        Else
            Dim sw As New StreamWriter(sGDTTarget & NewGUID() & ".gdt", False, System.Text.Encoding.Default)
            sw.Write(sText)
            sw.Close()
        End If
    End Sub

    ''' <summary>
    ''' Builds one GDT line whose length field counts the whole line: 3 length digits, 4 identifier
    ''' characters, the data and CR LF, hence 9 plus the data length. For sData Scan and identifier
    ''' 8402 the length is 13, padded to 013, giving 0138402Scan and CR LF. Empty data returns an
    ''' empty string so the field is left out. Data of 991 characters or more gives a four-digit
    ''' length and a negative padding count, which New String rejects with an exception.
    ''' </summary>
    Function CreateGDTLine(ByVal sGroup As String, ByVal sData As String) As String

        If Len(sData) = 0 Then Return ""

        Dim iNum As Integer
        Dim sNum As String

        iNum = 9 + Len(sData)
        sNum = New String("0"c, 3 - Len(CStr(iNum)))
        Return sNum & iNum.ToString & sGroup & sData & vbCrLf

    End Function

    ''' <summary>
    ''' Advances the accession counter in AccNum.dat and leaves it in sAccNumDat as seven digits
    ''' with leading zeros: a stored 41 becomes 42, kept and written as 0000042. Numbers of eight
    ''' digits or more get no padding, and a result of zero or less leaves sAccNumDat empty and the
    ''' file unchanged.
    ''' </summary>
    Sub WriteAccNumDat()

        Dim iAccNum As Long
        Dim iZero As Integer
        ' This local iCount hides the form's body part count, so the padding loop leaves that
        ' count untouched.
        Dim iCount As Integer


        ReadAccNum()

        ' sAccNumDat still holds the number read by ReadAccNum as text and is converted here to
        ' add one.
        iAccNum = sAccNumDat + 1
        sAccNumDat = ""

        If iAccNum > 0 Then

            iZero = 7 - Len(CStr(iAccNum))

            For iCount = 1 To iZero
                sAccNumDat &= "0"
            Next

            sAccNumDat = sAccNumDat & iAccNum

            Dim sW As New StreamWriter(sAppData & "\AccNum.dat")
            sW.Write(sAccNumDat)
            sW.Close()

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Puts the stored counter into sAccNumDat: a missing file is created holding 0, and
    ''' non-numeric content counts as 0 without being rewritten here. CLng drops leading zeros, so
    ''' 0000041 comes back as 41.
    ''' </summary>
    Private Sub ReadAccNum()

        If System.IO.File.Exists(sAppData & "\AccNum.dat") = False Then

            sAccNumDat = "0"
            Dim sw As New StreamWriter(sAppData & "\AccNum.dat")
            sw.WriteLine(sAccNumDat)
            sw.Close()
            Exit Sub
        Else
            Dim sTemp As String
            sTemp = System.IO.File.ReadAllText(sAppData & "\AccNum.dat")

            If IsNumeric(sTemp) = True Then
                sAccNumDat = CLng(sTemp)
            Else
                sAccNumDat = "0"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes the result files for the current order and then deletes it. Source, target and token
    ''' are required; the paths get the same backslash handling as in frmMain_Load, and the target
    ''' path also gets a trailing backslash because the writers join it directly with the file name.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If Len(sGDTSource) = 0 Then

            MessageBox.Show("Bitte geben Sie einen Quellpfad an.", "Hinweis")

            Exit Sub
        ElseIf Len(sGDTTarget) = 0 Then

            MessageBox.Show("Bitte geben Sie einen Zielpfad an.", "Hinweis")

            Exit Sub
        ElseIf Len(sToken) = 0 Then

            MessageBox.Show("Bitte geben Sie einen Kürzel an.", "Hinweis")

            Exit Sub

        Else

            If sGDTSource.EndsWith("\") = True Then sGDTSource = TextLeft(sGDTSource, Len(sGDTSource) - 1)
            If sGDTTarget.EndsWith("\") = True Then sGDTTarget = TextLeft(sGDTTarget, Len(sGDTTarget) - 1)

            If bSourceNet = True Then
                MapDrive(sSourceNet & ":", sGDTSource, sUsernameSource, sPasswordSource)
            End If

            If bTargetNet = True Then
                MapDrive(sTargetNet & ":", sGDTTarget, sUsernameTarget, sPasswordTarget)
            End If

            If sGDTSource.EndsWith("\") = False Then
                sGDTSource = sGDTSource & "\"
            End If

            If sGDTTarget.EndsWith("\") = False Then
                sGDTTarget = sGDTTarget & "\"
            End If

            sComment = txtComment.Text.ToString

            Try

                For Each File As String In My.Computer.FileSystem.GetFiles(sGDTSource, FileIO.SearchOption.SearchTopLevelOnly, "*." & sSuffix)
                    sGDT = File
                    Exit For
                Next

                If Len(sGDT) = 0 Then
                    MessageBox.Show("GDT-File wurde nicht gefunden.")
                    Exit Sub
                End If

                ' The order is read again so sText starts from the current file content before any
                ' field is appended.
                ReadGDT()

                ' Three modes: a modality without body parts writes one file without body part
                ' fields, OneGDT merges all added body parts into one file, and otherwise each
                ' body part gets a file of its own.
                If bMod = True Then

                    WriteGDTWithoutBodyparts()

                ElseIf bOneGDT = True Then

                    ' The joined strings are reset before use; names and abbreviations are joined
                    ' with a comma and a space, factory codes with a bar, so Knie and Hand with
                    ' codes A and B give Knie, Hand and A|B.
                    sOneGDTBodypart = ""
                    sOneGDTBodypartAbk = ""
                    sOneGDTFactory = ""

                    For iCountBp = 0 To iCount - 1

                        ' DoEvents lets the form handle pending messages between body parts.
                        System.Windows.Forms.Application.DoEvents()

                        If Len(sOneGDTBodypart) = 0 Then
                            sOneGDTBodypart &= lvwAddBodyparts.Items(iCountBp).SubItems(0).Text.ToString
                        Else
                            sOneGDTBodypart = sOneGDTBodypart & ", " & lvwAddBodyparts.Items(iCountBp).SubItems(0).Text.ToString
                        End If

                        If Len(sOneGDTBodypartAbk) = 0 Then
                            sOneGDTBodypartAbk &= lvwAddBodyparts.Items(iCountBp).SubItems(1).Text.ToString
                        Else
                            sOneGDTBodypartAbk = sOneGDTBodypartAbk & ", " & lvwAddBodyparts.Items(iCountBp).SubItems(1).Text.ToString
                        End If

                        If Len(sOneGDTFactory) = 0 Then
                            sOneGDTFactory &= lvwAddBodyparts.Items(iCountBp).SubItems(2).Text.ToString
                        Else
                            sOneGDTFactory = sOneGDTFactory & "|" & lvwAddBodyparts.Items(iCountBp).SubItems(2).Text.ToString
                        End If

                    Next

                    WriteGDT(sOneGDTBodypart, sOneGDTBodypartAbk, sOneGDTFactory)

                Else

                    For iCountBp = 0 To iCount - 1

                        System.Windows.Forms.Application.DoEvents()

                        ' WriteGDT appends to sText, so from the second body part on the order is
                        ' read again; without it each file would also carry the fields of the body
                        ' parts before it.
                        If iCountBp >= 1 Then

                            ReadGDT()

                        End If

                        WriteGDT(lvwAddBodyparts.Items(iCountBp).SubItems(0).Text.ToString, lvwAddBodyparts.Items(iCountBp).SubItems(1).Text.ToString, lvwAddBodyparts.Items(iCountBp).SubItems(2).Text.ToString)

                    Next

                End If

                ' The order is deleted only after all files are written; an exception before this
                ' point skips it, is logged through modFunctions.EventHandler and leaves the form
                ' open with the order in place.
                System.IO.File.Delete(sGDT)

                Me.Close()

            Catch ex As Exception
                modFunctions.EventHandler("Error", ex.Message.ToString & " - frmMain - btnOK_Click")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Hands the order to a viewer instead of writing results: the first file matching the suffix
    ''' is moved under its own name into sViewPath, the interpreter is started on it with -gdt and
    ''' the quoted path, and the form closes.
    ''' </summary>
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click

        Dim arrName() As String

        If Len(sGDTSource) = 0 Then

            MessageBox.Show("Bitte geben Sie einen Quellpfad an.", "Hinweis")

            Exit Sub

        ElseIf Len(sViewPath) = 0 Then

            MessageBox.Show("Bitte geben Sie einen Zielpfad an.", "Hinweis")

            Exit Sub

        Else

            ' Without an interpreter no viewer can start, so the order stays in the source folder.
            If Len(sViewInterpreter) = 0 Then

                MessageBox.Show("Bitte geben Sie den Pfad zum Interpreter an.", "Hinweis")

                Exit Sub

            End If

            If sGDTSource.EndsWith("\") = True Then sGDTSource = TextLeft(sGDTSource, Len(sGDTSource) - 1)

            If bSourceNet = True Then
                MapDrive(sSourceNet & ":", sGDTSource, sUsernameSource, sPasswordSource)
            End If

            If sGDTSource.EndsWith("\") = False Then
                sGDTSource = sGDTSource & "\"
            End If

            If sViewPath.EndsWith("\") = False Then
                sViewPath = sViewPath & "\"
            End If

            For Each File As String In My.Computer.FileSystem.GetFiles(sGDTSource, FileIO.SearchOption.SearchTopLevelOnly, "*." & sSuffix)
                sGDT = File
                Exit For
            Next

            If Len(sGDT) = 0 Then

                MessageBox.Show("GDT-File wurde nicht gefunden.")
                Exit Sub

            End If

            ' Splitting on both slash kinds leaves the file name as the last part, so
            ' C:\Orders\a.gdt gives a.gdt.
            arrName = sGDT.Split("\"c, "/"c)

            ' After the move the order is no longer in the source folder, so the search in
            ' frmMain_Load and btnOK_Click no longer finds it.
            IO.File.Move(sGDT, sViewPath & arrName(arrName.Length - 1))

            Dim sFile As String = sViewPath & arrName(arrName.Length - 1)

            ' Wait is False, so Shell returns right after starting the interpreter and the form
            ' closes at once.
            Shell(sViewInterpreter & " -gdt """ & sFile & """", AppWinStyle.MinimizedFocus, False, -1)

            Me.Close()

        End If

    End Sub

    Private Sub lblName_Click(sender As Object, e As EventArgs) Handles lblName.Click

    End Sub
End Class
