''' <summary>
''' Opens the machine panel with McBtn, marks cells (1,1) and (3,1) of MCGrid with "Y", and checks
''' that OKBtn leaves CS_TMP_MACHINE holding exactly MC02 and MC04, and that clearing the marks and
''' pressing OKBtn again empties it.
''' </summary>
Public Class MachineTests
    <Fact>
    Public Sub MarkedMachinesGoIntoTheTemporaryTable()
        UI.Run(Sub()
                   Dim Main As MainForm = LoggedIn()
                   Main.McBtn.PerformClick()
                   Assert.True(Main.MCPanel.Visible)
                   Assert.Equal(4, Main.Mcds1.CS_MACHINE_CODE.Rows.Count)
                   Main.MCGrid.Item(1, 1) = "Y"
                   Main.MCGrid.Item(3, 1) = "Y"
                   Main.OKBtn.PerformClick()
                   Assert.Equal("MC02,MC04", Db("SELECT COALESCE(string_agg(Machine, ',' ORDER BY Machine), '') FROM CS_TMP_MACHINE"))
                   Main.MCGrid.Item(1, 1) = DBNull.Value
                   Main.MCGrid.Item(3, 1) = DBNull.Value
                   Main.OKBtn.PerformClick()
                   ' COALESCE turns the NULL that string_agg gives over no rows into "", the value
                   ' expected here.
                   Assert.Equal("", Db("SELECT COALESCE(string_agg(Machine, ',' ORDER BY Machine), '') FROM CS_TMP_MACHINE"))
                   Main.Button5.PerformClick()
                   Assert.False(Main.MCPanel.Visible)
                   Main.McBtn.PerformClick()
                   ' Still four rows after reopening, so a second open does not add to the rows of
                   ' the first.
                   Assert.Equal(4, Main.Mcds1.CS_MACHINE_CODE.Rows.Count)
                   Main.Dispose()
               End Sub)
    End Sub
End Class
