' Edits one customer contact shown on its own tab page, using the parent form's two database
' connections: OleDb for the update and delete, and an ADODB recordset to fill the title list. The
' contact's row key is read from Me.Tag and its address key from iAddID, so both must be set
' before the buttons are used. A successful delete disposes the hosting tab page. Title choices
' are loaded the first time the title editor's button is clicked.
Imports ADODB

Public Class ucCustomerContact
    ''' <summary>
    ''' Parent form; supplies myOleConnection and myConnection, which must already be open.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Tab page holding this control; disposed after the contact is deleted.
    ''' </summary>
    Public myTabPage As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' Address key that the update's WHERE clause matches together with Me.Tag.
    ''' </summary>
    Public iAddID As Long


#Region "Updating and Removing Contacts and Number Checks"

    Private Sub btnUpdateContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdateContact.Click
        Dim mySQL As String = ""
        Dim myOleCommand As New System.Data.OleDb.OleDbCommand


        ' OleDb binds "?" placeholders by position, not by name, so the AddWithValue calls below
        ' must stay in the same order as these columns.
        mySQL = "UPDATE agCUSTOMERCONTACTS SET vTITLE=?,"
        mySQL = mySQL & "vFORENAME=?,"
        mySQL = mySQL & "vSURNAME=?,"
        mySQL = mySQL & "vTELNO=?,"
        mySQL = mySQL & "vFAXNO=?,"
        mySQL = mySQL & "vMOBNO=?,"
        mySQL = mySQL & "vEMAIL=?"
        ' Me.Tag is turned into text here, so a missing Tag throws before the Try block and no
        ' message box is shown.
        mySQL = mySQL & " WHERE SYSCUSTOMERCONTACTS=" & Me.Tag.ToString & " AND iCUSTADDID=" & iAddID.ToString


        myOleCommand.Connection = myDad.myOleConnection
        myOleCommand.CommandText = mySQL
        myOleCommand.Parameters.AddWithValue("@vTITLE", cboxTitle.Text)
        myOleCommand.Parameters.AddWithValue("@vFORENAME", txtContactF.Text)
        myOleCommand.Parameters.AddWithValue("@vSURNAME", txtContactS.Text)
        myOleCommand.Parameters.AddWithValue("@vTELNO", txtTelNo.Text)
        myOleCommand.Parameters.AddWithValue("@vFAXNO", txtFaxNo.Text)
        myOleCommand.Parameters.AddWithValue("@vMOBNO", txtMobile.Text)
        myOleCommand.Parameters.AddWithValue("@vEMAIL", txtEmail.Text)
        Try
            myOleCommand.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error updating the contact details.", "Error", False, False)
        End Try
    End Sub

    Private Sub btnDelContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelContact.Click
        ' Nothing is deleted unless the dialog returns 1 for the "Yes" button.
        If s3GBCode.cMsgBox("Yes", "No", "Are you sure you want to remove this contact?", "Please Confirm", False, False) = 1 Then
            Dim myOleCommand As New System.Data.OleDb.OleDbCommand
            Dim mySQL As String = ""

            ' Matches on the contact key alone; iAddID is not part of this delete.
            mySQL = "DELETE FROM agCUSTOMERCONTACTS WHERE SYSCUSTOMERCONTACTS=" & Me.Tag.ToString

            myOleCommand.Connection = myDad.myOleConnection
            myOleCommand.CommandText = mySQL
            Try
                myOleCommand.ExecuteScalar()
                ' Sits inside the Try, so the tab stays open if the delete throws.
                myTabPage.Dispose()
            Catch ex As Exception
                s3GBCode.cMsgBoxOK("Ok", "Error removing the contact details.", "Error", False, False)
            End Try
        End If
    End Sub


    Private Sub PopTitles()
        Dim rsTemp As New Recordset
        Dim strsql As String
        Dim i As Short

        Try
            strsql = "SELECT TITLE FROM s3TITLES"
            ' A keyset cursor is used so that RecordCount gives the real row count that drives the
            ' loop below.
            rsTemp.Open(strsql, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
            If rsTemp.RecordCount > 0 Then
                ' Existing items are cleared only when rows came back; with zero rows the list
                ' stays empty, so the next button click queries again.
                cboxTitle.Properties.Items.Clear()
                rsTemp.MoveFirst()
                For i = 1 To rsTemp.RecordCount
                    cboxTitle.Properties.Items.Add(rsTemp.Fields("TITLE").Value)
                    rsTemp.MoveNext()
                Next
            End If
            rsTemp.Close()
            ' Opens the dropdown straight away, so the click that triggered the load also shows
            ' the new items.
            cboxTitle.ShowPopup()

        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error loading the titles.", "Error", False, False)
        End Try

    End Sub
    Private Sub cboxTitle_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxTitle.ButtonClick
        ' Titles are queried only while the list is empty, so later clicks reuse the loaded items.
        If cboxTitle.Properties.Items.Count = 0 Then
            PopTitles()
        End If
    End Sub

    Private Sub txtTelNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelNo.EditValueChanged

    End Sub

    Private Sub txtTelNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        Dim Digit As String
        Digit = CStr(e.KeyChar)
        ' When AllowNumber returns True for the typed character, e.Handled suppresses it; the fax
        ' and mobile boxes use the same check.
        If s3GBCode.AllowNumber(Digit) = True Then e.Handled = True
    End Sub

    Private Sub txtFaxNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFaxNo.EditValueChanged

    End Sub

    Private Sub txtFaxNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        Dim Digit As String
        Digit = CStr(e.KeyChar)
        If s3GBCode.AllowNumber(Digit) = True Then e.Handled = True
    End Sub

    Private Sub txtMobile_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobile.EditValueChanged

    End Sub

    Private Sub txtMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobile.KeyPress
        Dim Digit As String
        Digit = CStr(e.KeyChar)
        If s3GBCode.AllowNumber(Digit) = True Then e.Handled = True
    End Sub

#End Region

End Class
