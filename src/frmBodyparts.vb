Imports System.Data.OleDb


''' <summary>
''' Chooses which body parts the main window lists: each row of tblBodypart with a tick for its
''' f_Show. The main window reads the new choice at its next start.
''' </summary>
Public Class frmBodyparts

    Private Sub frmBodyparts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rsTemp As OleDbDataReader

        InitDB()
        cmd.CommandText = "SELECT * FROM tblBodypart ORDER BY f_Name"
        rsTemp = cmd.ExecuteReader()

        Do While rsTemp.Read
            lvwBodyparts.Items.Add(rsTemp("f_Name").ToString).Checked = CBool(rsTemp("f_Show"))
        Loop

        rsTemp.Close()
        con.Close()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        InitDB()
        cmd.CommandText = "UPDATE tblBodypart SET f_Show = ? WHERE f_Name = ?"

        For Each lvwItem As ListViewItem In lvwBodyparts.Items
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@f_Show", lvwItem.Checked)
            cmd.Parameters.AddWithValue("@f_Name", lvwItem.Text.ToString)
            cmd.ExecuteNonQuery()
        Next

        con.Close()

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

End Class
