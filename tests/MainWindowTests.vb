Imports Achill

Public Class MainWindowTests
    Inherits Practice

    <Fact>
    Public Sub Search_SelectsFirstBodypartStartingWithText()
        Dim frm As frmMain = Nothing
        StartMain(frm)

        ' Changing the text runs the search. Of Becken, Hand and Knie, only Hand starts with "Ha".
        frm.txtBodypart.Text = "Ha"

        Assert.Equal("Hand", frm.lvwBodyparts.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub DoubleClick_AddsBodypartsAndRemovesAddedOnes()
        Dim frm As frmMain = Nothing
        StartMain(frm)
        Assert.False(frm.btnOK.Enabled)

        DoubleClick(frm.lvwBodyparts, "Knie")
        DoubleClick(frm.lvwBodyparts, "Hand")
        ' Adding the same part twice keeps both rows.
        DoubleClick(frm.lvwBodyparts, "Knie")
        Assert.Equal({"Knie", "Hand", "Knie"}, Bodyparts(frm.lvwAddBodyparts))
        ' Each added row carries the name, the short form and the code from tblBodypart.
        Assert.Equal({"Hand", "HD", "F2"}, frm.lvwAddBodyparts.Items(1).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(lvwSub) lvwSub.Text))

        DoubleClick(frm.lvwAddBodyparts, "Hand")
        Assert.Equal({"Knie", "Knie"}, Bodyparts(frm.lvwAddBodyparts))
        ' iCount follows the number of rows in the added list.
        Assert.Equal(2, iCount)
        DoubleClick(frm.lvwAddBodyparts, "Knie")
        DoubleClick(frm.lvwAddBodyparts, "Knie")
        ' Once the list is empty again, OK is disabled.
        Assert.False(frm.btnOK.Enabled)
    End Sub

    <Fact>
    Public Sub Modality_WithoutBodypartsSwitchesListOffAndWritesOneFileWithoutThem()
        Dim frm As frmMain = Nothing
        StartMain(frm)

        ' The first modality takes no body parts, so it disables the list; the third takes them
        ' again, and OK stays off until one is added.
        frm.rdbMod1.PerformClick()
        Assert.False(frm.lvwBodyparts.Enabled)
        frm.rdbMod3.PerformClick()
        Assert.True(frm.lvwBodyparts.Enabled)
        Assert.False(frm.btnOK.Enabled)
        frm.rdbMod1.PerformClick()
        Assert.Empty(Answering(Sub() frm.btnOK.PerformClick()))

        ' There is exactly one result file: the order plus two lines. For example, "0138402Scan"
        ' has length 3 + 4 + 4 + 2 = 13.
        Assert.Equal({sOrder & "0138402Scan" & vbCrLf & "0118315AB" & vbCrLf}, Results())
        ' The order is removed from the source folder once it has been written.
        Assert.False(File.Exists(sDir & "/src/order.gdt"))
    End Sub

    <Fact>
    Public Sub Token_IsSavedAsTyped()
        Dim frm As frmMain = Nothing
        StartMain(frm)

        frm.txtToken.Text = "XY"

        ' The token is written to Settings.ini on each text change, with no OK.
        Assert.Equal("XY", IniValue("General", "Token"))
    End Sub

    <Fact>
    Public Sub Beenden_ClosesTheProgram()
        Dim frm As frmMain = Nothing
        StartMain(frm)

        frm.BeendenToolStripMenuItem.PerformClick()

        Assert.True(frm.IsDisposed)
    End Sub

End Class
