' Stand-in for the image viewer that View hands the order to, which can't be had here. Started as
' "Viewer -gdt <file>", it appends what it was given and the order's patient lines (3000, 3101,
' 3102) to Viewer.log beside it.
Imports System.IO

Module Viewer

    Sub Main(ByVal args() As String)

        Dim sLog As String = String.Join(" ", args) & vbLf

        For Each sLine As String In File.ReadAllLines(args(args.Length - 1), System.Text.Encoding.Default)
            If sLine.Length > 7 AndAlso "3000 3101 3102".Contains(sLine.Substring(3, 4)) Then sLog &= sLine & vbLf
        Next

        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Viewer.log"), sLog)

    End Sub

End Module
