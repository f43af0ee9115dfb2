' Renames the focused security group to the text in txtNewGroup, unless another group already has
' that name. On success PopGroups reloads the grid, the same row is refocused, and the box is
' cleared for the next entry.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Text.RegularExpressions

Partial Public Class frmUserSecurity
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnRenameGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRenameGroup.Click
        ' A negative FocusedRowHandle means no data row is focused, so the click does nothing, not
        ' even a message.
        If GridViewGroups.FocusedRowHandle >= 0 Then
            If Trim(txtNewGroup.Text) <> "" Then
                Try
                    ' The duplicate check excludes the focused row's own ID, so saving a group
                    ' under its current name still passes.
                    If Not Exists("sGROUP", "agUSERSECGROUPS", "sGROUP='" & s3GBCode.CheckString(txtNewGroup.Text) & "' AND SYSUSERSECGROUPS<>" & GridViewGroups.GetRowCellValue(GridViewGroups.FocusedRowHandle, "ID").ToString) Then
                        UpdateData("agUSERSECGROUPS", "sGROUP", "'" & s3GBCode.CheckString(txtNewGroup.Text) & "'", "SYSUSERSECGROUPS=" & GridViewGroups.GetRowCellValue(GridViewGroups.FocusedRowHandle, "ID").ToString)
                        ' The handle is saved before PopGroups refills the grid and is set again
                        ' afterwards, so the same row position stays focused.
                        Dim focr As Integer = GridViewGroups.FocusedRowHandle
                        PopGroups(GridGroups, GridViewGroups, True)
                        GridViewGroups.FocusedRowHandle = focr
                        txtNewGroup.Text = ""
                        txtNewGroup.Focus()
                    Else
                        s3GBCode.cMsgBoxOK("Ok", "The Group you are trying to Rename already Exists. Please try again.", "Exists", False, False)
                        txtNewGroup.Focus()
                        txtNewGroup.SelectAll()
                    End If
                Catch ex As Exception
                    s3GBCode.cMsgBoxOK("Ok", "There was an Error Renaming the Security Group.", "Error", False, False)
                End Try
            Else
                s3GBCode.cMsgBoxOK("Ok", "Security Group cannot be Blank.", "Blank Data", False, False)
                txtNewGroup.Focus()
            End If
        End If
    End Sub

End Class
