Imports System.Data.OleDb


''' <summary>
''' Values and helpers shared by the main form and the settings dialog.
''' </summary>
Module modFunctions

    ' Settings.ini, AccNum.dat, the log and the database live in this folder.
    Public sAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Achill"

    Public sSuffix, sGDTSource, sGDTTarget, sGDT, sText, sComment, sToken As String
    Public sMod, sMod1, sMod2, sMod3, sMod4, sMod5, sMod6 As String
    Public bMod, bMod1, bMod2, bMod3, bMod4, bMod5, bMod6 As Boolean
    Public bAcc As Boolean
    Public sAccNum, sAccNumDat As String
    Public bKonica, bDRFactory, bOneGDT As Boolean
    Public sOneGDTBodypart, sOneGDTBodypartAbk, sOneGDTFactory As String
    Public bSourceNet, bTargetNet As Boolean
    Public sSourceNet, sTargetNet, sUsernameSource, sPasswordSource, sUsernameTarget, sPasswordTarget As String
    Public sViewPath, sViewInterpreter, sCommentField As String
    Public isParis As Boolean
    Public parisIP, parisPort As String
    Public iCount As Integer

    Public con As OleDbConnection
    Public cmd As OleDbCommand

    Private Structure NETRESOURCE
        Public dwScope, dwType, dwDisplayType, dwUsage As Integer
        Public lpLocalName, lpRemoteName, lpComment, lpProvider As String
    End Structure

    Private Declare Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" (ByRef lpNetResource As NETRESOURCE, ByVal lpPassword As String, ByVal lpUserName As String, ByVal dwFlags As Integer) As Integer

    ''' <summary>
    ''' Reads Key=Value under [Section]. A missing file, section or key gives the default.
    ''' </summary>
    Public Function IniLesen(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String, ByVal iSize As Integer) As String

        If IO.File.Exists(sFile) Then
            Dim sLines() As String = IO.File.ReadAllLines(sFile)
            Dim iSection As Integer = Array.IndexOf(sLines, "[" & sSection & "]")
            If iSection >= 0 Then
                For iLine As Integer = iSection + 1 To sLines.Length - 1
                    If sLines(iLine).StartsWith("[") Then Exit For
                    If sLines(iLine).StartsWith(sKey & "=") Then Return Left(sLines(iLine).Substring(Len(sKey) + 1), iSize - 1)
                Next
            End If
        End If

        Return sDefault

    End Function

    ''' <summary>
    ''' Writes Key=Value under [Section], adding the section or the key, or replacing the value.
    ''' </summary>
    Public Sub IniSchreiben(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)

        Dim lstLines As New List(Of String)
        If IO.File.Exists(sFile) Then lstLines.AddRange(IO.File.ReadAllLines(sFile))

        Dim iLine As Integer = lstLines.IndexOf("[" & sSection & "]") + 1
        If iLine = 0 Then
            lstLines.Add("[" & sSection & "]")
            iLine = lstLines.Count
        End If

        Do While iLine < lstLines.Count AndAlso lstLines(iLine).StartsWith("[") = False
            If lstLines(iLine).StartsWith(sKey & "=") Then lstLines.RemoveAt(iLine) : Exit Do
            iLine += 1
        Loop
        lstLines.Insert(iLine, sKey & "=" & sValue)

        IO.File.WriteAllLines(sFile, lstLines)

    End Sub

    Public Function TextLeft(ByVal sString As String, ByVal iLength As Integer) As String

        Return Left(sString, iLength)
    End Function

    Public Function NewGUID() As String

        Return Guid.NewGuid().ToString
    End Function

    ''' <summary>
    ''' Protects a password for Settings.ini with the Windows user's data protection (DPAPI).
    ''' </summary>
    Public Function Verschluesseln(ByVal sPassword As String) As String

        Return Convert.ToBase64String(Security.Cryptography.ProtectedData.Protect(Text.Encoding.UTF8.GetBytes(sPassword), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' Reads a password that Verschluesseln protected; a password still stored as plain text is
    ''' returned as it is.
    ''' </summary>
    Public Function Entschluesseln(ByVal sValue As String) As String

        Try
            Return Text.Encoding.UTF8.GetString(Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(sValue), Nothing, Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As Exception
            Return sValue
        End Try
    End Function

    ''' <summary>
    ''' Appends a dated line with the type and the message to Achill.log in sAppData.
    ''' </summary>
    Public Sub EventHandler(ByVal sType As String, ByVal sMessage As String)

        IO.File.AppendAllText(sAppData & "\Achill.log", Now.ToString & " " & sType & ": " & sMessage & vbCrLf)
    End Sub

    ''' <summary>
    ''' Connects the drive letter to the network path with the credentials. True on success; a
    ''' failure is logged and the caller uses the path as it is.
    ''' </summary>
    Public Function MapDrive(ByVal sDrive As String, ByVal sPath As String, ByVal sUsername As String, ByVal sPassword As String) As Boolean

        Dim nrDrive As New NETRESOURCE
        nrDrive.dwType = 1
        nrDrive.lpLocalName = sDrive
        nrDrive.lpRemoteName = sPath

        Try
            Dim iResult As Integer = WNetAddConnection2(nrDrive, sPassword, sUsername, 0)
            If iResult = 0 Then Return True
            EventHandler("Error", "WNetAddConnection2 " & iResult & " - modFunctions - MapDrive")
        Catch ex As Exception
            EventHandler("Error", ex.Message.ToString & " - modFunctions - MapDrive")
        End Try

        Return False

    End Function

    ''' <summary>
    ''' Opens con on Achill.mdb in sAppData and gives cmd that connection.
    ''' </summary>
    Public Sub InitDB()

        con = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sAppData & "\Achill.mdb")
        con.Open()
        cmd = New OleDbCommand
        cmd.Connection = con

    End Sub

End Module
