' Handles the department and customer choices on the help request form. Picking a department sets
' myDeptID, calls PopITTab and enables radiogroupRequest. Choosing its second option loads
' customers once into the shared myCustTable, which feeds two lookups kept in step with each
' other. If reading the department fails, the choice is disabled, the customer panel is hidden and
' flowTypes is emptied.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

Partial Public Class frmHelpMe
    Inherits System.Windows.Forms.Form

    Private Sub ComDept_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComDept.TextChanged
        Try
            ' With no selection (index -1) or a non-numeric entry, this line throws and control
            ' goes to the Catch below.
            myDeptID = CLng(arrayUserDepts(ComDept.SelectedIndex).ToString)
            PopITTab()
            Me.radiogroupRequest.Enabled = True
            ' Shows the customer panel again if the second option was already chosen, since an
            ' earlier failure may have hidden it.
            If Me.radiogroupRequest.SelectedIndex = 1 Then
                Me.pnlCustomer.Visible = True
            End If
        Catch ex As Exception
            Me.radiogroupRequest.Enabled = False
            Me.pnlCustomer.Visible = False
            Me.flowTypes.Controls.Clear()
        End Try
    End Sub


    Private Structure SYSTEMTYPE
        Friend SYSID As Long
        Friend hSYSTEMTYPE As String
    End Structure

    Private Structure AFFECTEDSYSTEM
        Friend SYSID As Long
        Friend hSYSTEM As String
    End Structure

    Private Sub radiogroupRequest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radiogroupRequest.SelectedIndexChanged
        If Me.radiogroupRequest.SelectedIndex = 0 Then
            Me.pnlCustomer.Visible = False
            Return
        End If
        PopCusts()
        Me.pnlCustomer.Visible = True
    End Sub

    Private Sub ComDept_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComDept.SelectedIndexChanged

    End Sub

    Private Sub PopCusts()
        ' Queries only while the table is empty, so customers load once per form; an empty result
        ' means the query runs again on the next call.
        If myCustTable.Rows.Count = 0 Then
            Dim mySQL As String = "SELECT CUSTOMERNO AS [Customer No], NAME AS [Customer Name] FROM s3CUSTOMER ORDER BY NAME"
            Dim myCustCmd As New System.Data.OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
            myCustCmd.Fill(myCustTable)
            Me.lookupNo.Properties.DataSource = myCustTable
            Me.lookupName.Properties.DataSource = myCustTable
            Me.lookupNo.Properties.ValueMember = "Customer No"
            Me.lookupNo.Properties.DisplayMember = "Customer No"
            Me.lookupName.Properties.ValueMember = "Customer Name"
            Me.lookupName.Properties.DisplayMember = "Customer Name"
        End If
    End Sub

    Private Sub lookupName_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lookupName.EditValueChanged
        ' Copies the number for a matching name; if names repeat, the last matching row wins.
        ' Setting lookupNo fires its handler, which writes the same name back.
        For iAloop = 0 To myCustTable.Rows.Count - 1
            If lookupName.EditValue = myCustTable.Rows(iAloop).Item("Customer Name") Then
                lookupNo.EditValue = myCustTable.Rows(iAloop).Item("Customer No")
            End If
        Next
    End Sub

    Private Sub lookupNo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lookupNo.EditValueChanged
        For iAloop = 0 To myCustTable.Rows.Count - 1
            ' Does the same as the name handler in reverse, copying the name for a matching
            ' number.
            If lookupNo.EditValue = myCustTable.Rows(iAloop).Item("Customer No") Then
                lookupName.EditValue = myCustTable.Rows(iAloop).Item("Customer Name")
            End If
        Next
    End Sub

End Class
