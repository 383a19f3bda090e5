' Lets the user pick machines from a grid and manages view toggles on the main form. McBtn loads
' machine codes into Mcds1 and shows MCPanel. OKBtn then rewrites CS_TMP_MACHINE with the codes of
' the selected rows. ShowBtn widens or narrows the file group and menu grid, tracking its state in
' ShowState. The two language menu items work as a pair that sets Lang.
Imports CrystalDecisions.Shared
Imports CrysReports = CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    
    Private Sub ShowBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowBtn.Click
        Dim Gs As New System.Drawing.Size
        Dim Gs2 As New System.Drawing.Size
        Dim Gp As New System.Drawing.Point

        ' ShowState False means collapsed. Expanding sets widths to 700 and 678 and moves the
        ' button to x 684. Collapsing restores 160, 136 and x 144. Heights and the button's Y are
        ' kept from the current values.
        If ShowState = False Then
            Gs.Height = FileGroup.Size.Height
            Gs.Width = 700
            FileGroup.Size = Gs

            Gs2.Height = MenuGrid.Size.Height
            Gs2.Width = 678
            MenuGrid.Size = Gs2

            Gp.Y = ShowBtn.Location.Y
            Gp.X = 684
            ShowBtn.Location = Gp
            ShowState = True
            ShowBtn.Text = "<<<"
        Else
            Gs.Height = FileGroup.Size.Height
            Gs.Width = 160
            FileGroup.Size = Gs

            Gs2.Height = MenuGrid.Size.Height
            Gs2.Width = 136
            MenuGrid.Size = Gs2

            Gp.Y = ShowBtn.Location.Y
            Gp.X = 144
            ShowBtn.Location = Gp
            ShowState = False
            ShowBtn.Text = ">>>"
        End If
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Dim OCF As New CSA001P
        OCF.Show()
    End Sub

    Private Sub McBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles McBtn.Click
        ' Da3's select command runs once on the explicitly opened connection. Fill then loads
        ' Mcds1; it opens and closes a closed connection by itself.
        OleConn.Open()
        Da3.SelectCommand.ExecuteNonQuery()
        OleConn.Close()

        Da3.Fill(Mcds1)
        MCPanel.Visible = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        MCPanel.Visible = False
    End Sub

    Private Sub OKBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBtn.Click
        Dim Count As Integer
        Dim Y As Integer
        Dim Cd As String

        ' The loop bound comes from the dataset table rather than the grid, so grid rows are
        ' expected to line up with CS_MACHINE_CODE rows.
        Count = Mcds1.CS_MACHINE_CODE.Rows.Count
        OleConn.Open()
        Try
            ' The temp table is emptied first so it ends up holding only the current selection.
            Da4.SelectCommand.CommandText = "DELETE FROM CS_TMP_MACHINE"
            Da4.SelectCommand.ExecuteNonQuery()

            For Y = 0 To Count - 1
                ' A row whose column 1 is DBNull counts as unselected and is skipped. A row with
                ' column 0 of " M01 " and a value in column 1 inserts "M01".
                If IsDBNull(MCGrid.Item(Y, 1)) = True Then
                Else
                    Cd = CStr(MCGrid.Item(Y, 0))

                    Dim InsCmd As New OleDbCommand("INSERT INTO CS_TMP_MACHINE VALUES(?)", Da4.SelectCommand.Connection)
                    InsCmd.Parameters.AddWithValue("?", Cd.Trim)
                    InsCmd.ExecuteNonQuery()
                End If
            Next
        Finally
            ' The connection is closed even if the delete or an insert throws.
            OleConn.Close()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DisplayParam()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        DisplayParam()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ' Each click flips both items, so clicking a checked Thai item switches to English.
        If MenuItem12.Checked = True Then
            MenuItem12.Checked = False
            MenuItem13.Checked = True
        Else
            MenuItem12.Checked = True
            MenuItem13.Checked = False
        End If

        If MenuItem12.Checked = True Then
            Lang = "Thai"
        Else
            Lang = "Eng"
        End If
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        If MenuItem13.Checked = True Then
            MenuItem13.Checked = False
            MenuItem12.Checked = True
        Else
            MenuItem13.Checked = True
            MenuItem12.Checked = False
        End If

        If MenuItem13.Checked = True Then
            Lang = "Eng"
        Else
            Lang = "Thai"
        End If
    End Sub
End Class
