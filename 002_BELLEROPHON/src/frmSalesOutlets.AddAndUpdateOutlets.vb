' Maintains sales outlets on this form: it looks up UK post codes to fill address fields,
' validates the entries, inserts or updates the outlet and its address, filters keys in the number
' boxes, wires hover help and loads a grid of available ranges. The add path runs btnAddNew, then
' CheckData(False), then AddNew. AddNew writes the s3SALESOUTLETS row under a new seed, then an
' s3SALESOUTLETSADDRESSES row whose CUSTOMERID is that same seed. The update path runs btnUpdate,
' then CheckData(True), then UpdateOutlet, which relies on the form fields myOutletID, mySelRow,
' myOldOutletNo, myOldAccNo and myOldOutletName. These must already hold the selected outlet's
' values when an update starts.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Math
Imports ADODB
Imports DevExpress.XtraEditors
Imports BELLEROPHON.s3GBCode

Partial Public Class frmSalesOutlets
    Inherits DevExpress.XtraEditors.XtraForm
#Region " Windows Form Designer generated code "
#End Region


#Region " Post Code Look Up"

    ''' <summary>
    ''' The prefix must be longer than two characters before any query runs. For example, "AB" only
    ''' shows the message, while "AB1" searches every PCD starting with AB1. After the lookup grid
    ''' returns an ID, the full row is read by the exact text now in bePostCode, not by myPostCode.
    ''' Only txtAdd2 to txtAdd5 are filled from street, locality, town and county, so txtAdd1 keeps
    ''' whatever the user typed.
    ''' </summary>
    Private Sub GetAddFromDB(ByVal myPostCode As String)
        Dim mySQL As String
        Dim myResult As String
        If Len(myPostCode) > 2 Then
            Cursor.Current = Cursors.WaitCursor
            mySQL = "SELECT SCD AS ID, PCD AS [Post Code],STR AS Street,DLO AS Locality,TWN AS Town,CTT AS County FROM s3UKPOST WHERE PCD LIKE '" & CheckString(Trim(myPostCode)) & "%' ORDER BY PCD ASC"
            myResult = ""
            myResult = s3GBCode.ShowLookupGrid(myDad, mySQL, bePostCode, "Post Code", "ID", True).ToString
            If myResult <> "" Then
                Dim myFull As New Recordset
                mySQL = "SELECT TOP 1 * FROM s3UKPOST WHERE PCD=" & "'" & CheckString(bePostCode.Text) & "'"
                ' A keyset cursor is opened so RecordCount gives a real count. The check below
                ' then skips the fields when no exact post code row exists.
                myFull.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
                If myFull.RecordCount > 0 Then
                    txtAdd2.Text = myFull.Fields("STR").Value & ""
                    txtAdd3.Text = myFull.Fields("DLO").Value & ""
                    txtAdd4.Text = myFull.Fields("TWN").Value & ""
                    txtAdd5.Text = myFull.Fields("CTT").Value & ""
                End If
                myFull.Close()
            End If
            Cursor.Current = Cursors.Default
        Else
            cMsgBoxOK("Ok", "Please Enter more Post Code letters to search on as there will be to many results returned.", "Error", False, False)
        End If
    End Sub

    Private Sub bePostCode_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bePostCode.EditValueChanged

    End Sub

    ''' <summary>
    ''' Only the Enter key starts the lookup. With Option Strict Off, sender.text is bound late and
    ''' passes the box's current text as the search prefix.
    ''' </summary>
    Private Sub bePostCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bePostCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            GetAddFromDB(sender.text)
        End If
    End Sub
#End Region

#Region " Add New Outlet"

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ClearData()
    End Sub

    ''' <summary>
    ''' Only the direct children of GroupControl3 and GroupControl2 are cleared, so editors nested
    ''' in another container inside those groups keep their text. The discount and mark-up spin
    ''' edits are then set back to "0" rather than left blank, and focus goes to the outlet number
    ''' ready for the next entry.
    ''' </summary>
    Private Sub ClearData()
        Dim c As Control
        For Each c In GroupControl3.Controls
            If TypeOf c Is TextEdit Then
                c.Text = ""
            End If
            If TypeOf c Is ComboBoxEdit Then
                c.Text = ""
            End If
            If TypeOf c Is ButtonEdit Then
                c.Text = ""
            End If
        Next
        For Each c In GroupControl2.Controls
            If TypeOf c Is TextEdit Then
                c.Text = ""
            End If
            If TypeOf c Is ComboBoxEdit Then
                c.Text = ""
            End If
            If TypeOf c Is ButtonEdit Then
                c.Text = ""
            End If
        Next
        seDisc.Text = "0"
        seMarkUp.Text = "0"
        txtOutletNo.Focus()
    End Sub

    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        If CheckData(False) = True Then
            AddNew()
        End If
    End Sub

    ''' <summary>
    ''' The function's own return variable acts as a running flag that starts True. Each later check
    ''' first tests it, so only the first failing rule shows its message and takes focus. The order
    ''' is: required fields, then a numeric outlet number, then an optional numeric credit limit,
    ''' then status, type and division. Each of those three must match a lookup row, where a GetID
    ''' result of 0 is treated as not found. Uniqueness of the outlet number, account number and
    ''' name comes last.
    ''' </summary>
    Private Function CheckData(ByVal bUpdate As Boolean) As Boolean
        CheckData = True
        If CheckData = True Then
            If Trim(txtOutletNo.Text) = "" Then
                CheckData = False
                cMsgBoxOK("Ok", "The Outlet No Cannot be blank. Please check and re-enter.", "Data Error", False, False)
                txtOutletNo.Focus()
                txtOutletNo.SelectAll()
            End If
        End If
        If CheckData = True Then
            If Trim(txtAccNo.Text) = "" Then
                CheckData = False
                cMsgBoxOK("Ok", "The Account No Cannot be blank. Please check and re-enter.", "Data Error", False, False)
                txtAccNo.Focus()
                txtAccNo.SelectAll()
            End If
        End If
        If CheckData = True Then
            If Trim(txtOutletName.Text) = "" Then
                CheckData = False
                cMsgBoxOK("Ok", "The Outlet Name Cannot be blank. Please check and re-enter.", "Data Error", False, False)
                txtOutletName.Focus()
                txtOutletName.SelectAll()
            End If
        End If
        If CheckData = True Then
            ' The outlet number is later put into SQL without quotes, both in the duplicate check
            ' and in the INSERT and UPDATE. This numeric check is what keeps those statements well
            ' formed.
            If Not IsNumeric(txtOutletNo.Text) Then
                CheckData = False
                cMsgBoxOK("Ok", "The Outlet No must be a number. Please check and re-enter.", "Data Error", False, False)
                txtOutletNo.Focus()
                txtOutletNo.SelectAll()
            End If
        End If
        If CheckData = True Then
            ' A blank credit limit is allowed. Only text that is present has to be numeric.
            If Trim(txtCredLimit.Text) <> "" Then
                If Not IsNumeric(txtCredLimit.Text) Then
                    CheckData = False
                    cMsgBoxOK("Ok", "The Credit Limit must be a number. Please check and re-enter.", "Data Error", False, False)
                    txtCredLimit.Focus()
                    txtCredLimit.SelectAll()
                End If
            End If
        End If
        If CheckData = True Then
            If GetID("SYSID", "s3CUSTOMERSTATUS", "STATUS='" & CheckString(cboxStatus.Text) & "'", myDad) = 0 Then
                CheckData = False
                cMsgBoxOK("Ok", "The Customer Status is not Valid. Please check and re-enter.", "Data Error", False, False)
                cboxStatus.Focus()
                cboxStatus.SelectAll()
            End If
        End If
        If CheckData = True Then
            If GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & CheckString(cboxType.Text) & "'", myDad) = 0 Then
                CheckData = False
                cMsgBoxOK("Ok", "The Customer Type is not Valid. Please check and re-enter.", "Data Error", False, False)
                cboxType.Focus()
                cboxType.SelectAll()
            End If
        End If
        If CheckData = True Then
            If GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxDivision.Text) & "'", myDad) = 0 Then
                CheckData = False
                cMsgBoxOK("Ok", "The Division is not Valid. Please check and re-enter.", "Data Error", False, False)
                cboxDivision.Focus()
                cboxDivision.SelectAll()
            End If
        End If
        ' When adding, any existing outlet with this number is a clash. When updating, the lookup
        ' runs only if the number differs from myOldOutletNo, ignoring case, so the outlet being
        ' edited never clashes with its own row.
        If bUpdate = False Then
            If CheckData = True Then
                If GetID("SYSID", "s3SALESOUTLETS", "CUSTOMERNO=" & txtOutletNo.Text, myDad) <> 0 Then
                    CheckData = False
                    cMsgBoxOK("Ok", "The Outlet No already exists. Please check and re-enter.", "Data Error", False, False)
                    txtOutletNo.Focus()
                    txtOutletNo.SelectAll()
                End If
            End If
        Else
            ' IsNumeric is repeated here because this branch runs without the earlier flag test.
            ' Without it, a non-numeric entry would be built into the unquoted CUSTOMERNO
            ' condition.
            If UCase(myOldOutletNo) <> UCase(txtOutletNo.Text) And IsNumeric(txtOutletNo.Text) Then
                If GetID("SYSID", "s3SALESOUTLETS", "CUSTOMERNO=" & txtOutletNo.Text, myDad) <> 0 Then
                    CheckData = False
                    cMsgBoxOK("Ok", "The Outlet No already exists. Please check and re-enter.", "Data Error", False, False)
                    txtOutletNo.Focus()
                    txtOutletNo.SelectAll()
                End If
            End If
        End If
        If bUpdate = False Then
            If CheckData = True Then
                If GetID("SYSID", "s3SALESOUTLETS", "ACCOUNTNO='" & CheckString(txtAccNo.Text) & "'", myDad) <> 0 Then
                    CheckData = False
                    cMsgBoxOK("Ok", "The Account No already exists. Please check and re-enter.", "Data Error", False, False)
                    txtAccNo.Focus()
                    txtAccNo.SelectAll()
                End If
            End If
        Else
            ' Account numbers are compared without regard to case against the value loaded for the
            ' outlet. For example, changing "abc1" to "ABC1" skips the duplicate lookup.
            If UCase(myOldAccNo) <> UCase(txtAccNo.Text) Then
                If GetID("SYSID", "s3SALESOUTLETS", "ACCOUNTNO='" & CheckString(txtAccNo.Text) & "'", myDad) <> 0 Then
                    CheckData = False
                    cMsgBoxOK("Ok", "The Account No already exists. Please check and re-enter.", "Data Error", False, False)
                    txtAccNo.Focus()
                    txtAccNo.SelectAll()
                End If
            End If
        End If
        If bUpdate = False Then
            If CheckData = True Then
                If GetID("SYSID", "s3SALESOUTLETS", "NAME='" & CheckString(txtOutletName.Text) & "'", myDad) <> 0 Then
                    CheckData = False
                    cMsgBoxOK("Ok", "The Outlet Name already exists. Please check and re-enter.", "Data Error", False, False)
                    txtOutletName.Focus()
                    txtOutletName.SelectAll()
                End If
            End If
        Else
            If UCase(myOldOutletName) <> UCase(txtOutletName.Text) Then
                If GetID("SYSID", "s3SALESOUTLETS", "NAME='" & CheckString(txtOutletName.Text) & "'", myDad) <> 0 Then
                    CheckData = False
                    cMsgBoxOK("Ok", "The Outlet Name already exists. Please check and re-enter.", "Data Error", False, False)
                    txtOutletName.Focus()
                    txtOutletName.SelectAll()
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' mySeed is used twice: as the outlet's SYSID and as the address row's CUSTOMERID. That shared
    ''' value is what links the two rows, and UpdateOutlet later finds the address through it. The
    ''' address insert runs only if the outlet insert did not throw. If the address insert fails,
    ''' the outlet row already written stays, and there is no address for it.
    ''' </summary>
    Private Sub AddNew()
        With myDad
            Dim myCmd As New OleDbCommand
            Dim mySQL As String
            Dim mySeed As String = GetNewSeed(myDad).ToString
            Dim fault As Boolean = False
            Try
                mySQL = "INSERT INTO s3SALESOUTLETS (SYSID,CUSTOMERNO,ACCOUNTNO,NAME,CREDITLIMIT,STATUS,TYPE,DISCOUNT,MARKUP,ADDEDBY,ADATETIME,LASTUPDBY, "
                mySQL &= "LDATETIME,PHYSICAL,DISPDISC,DIVISION) VALUES ("
                mySQL &= mySeed & ","
                mySQL &= txtOutletNo.Text & ",'"
                mySQL &= CheckString(txtAccNo.Text) & "','"
                mySQL &= CheckString(txtOutletName.Text) & "','"
                ' The credit limit goes in as quoted text, so an empty box is sent as ''.
                ' UpdateOutlet sends 0 for the same case instead.
                mySQL &= CheckString(txtCredLimit.Text) & "',"
                ' The status, type and division IDs are looked up again here by the same text
                ' CheckData already checked, so they resolve to the rows it accepted.
                mySQL &= GetID("SYSID", "s3CUSTOMERSTATUS", "STATUS='" & CheckString(cboxStatus.Text) & "'", myDad).ToString & ","
                mySQL &= GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & CheckString(cboxType.Text) & "'", myDad).ToString & ","
                mySQL &= seDisc.Text & ","
                mySQL &= seMarkUp.Text & ","
                mySQL &= myDad.UserId.ToString & ",'"
                ' The added time and last-updated time are both now, formatted with
                ' cnstDTBINFORMAT plus hours and minutes. A new outlet therefore starts with
                ' identical ADATETIME and LDATETIME.
                mySQL &= Format(Now, cnstDTBINFORMAT & " HH:mm") & "',"
                mySQL &= myDad.UserId.ToString & ",'"
                mySQL &= Format(Now, cnstDTBINFORMAT & " HH:mm") & "',"
                ' Every outlet added here gets PHYSICAL set to 'False'.
                mySQL &= "'" & "False" & "',"
                mySQL &= seDispDisc.Text & ","
                mySQL &= GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxDivision.Text) & "'", myDad).ToString & ")"
                myCmd.CommandText = mySQL
                myCmd.Connection = .myOleConnection
                myCmd.ExecuteScalar()
            Catch ex As System.Exception
                fault = True
                cMsgBoxOK("Ok", "There was an Error Saving the New Outlet.", "Error", False, False)
            End Try
            If fault = False Then
                Try
                    mySQL = "INSERT INTO s3SALESOUTLETSADDRESSES (SYSID,CUSTOMERID,ADDRESS1,ADDRESS2,ADDRESS3,ADDRESS4,ADDRESS5,POSTCODE,TELNO,FAX,"
                    mySQL &= "MOBILE,EMAIL,WEBSITE,CONTACTFORENAME,CONTACTSURNAME,CONTACTTITLE) VALUES ("
                    ' This second seed call gives the address row its own SYSID. mySeed on the
                    ' next line is the link back to the outlet.
                    mySQL &= GetNewSeed(myDad).ToString & ","
                    mySQL &= mySeed & ",'"
                    mySQL &= CheckString(txtAdd1.Text) & "','"
                    mySQL &= CheckString(txtAdd2.Text) & "','"
                    mySQL &= CheckString(txtAdd3.Text) & "','"
                    mySQL &= CheckString(txtAdd4.Text) & "','"
                    mySQL &= CheckString(txtAdd5.Text) & "','"
                    mySQL &= CheckString(bePostCode.Text) & "','"
                    mySQL &= CheckString(txtTelNo.Text) & "','"
                    mySQL &= CheckString(txtFaxNo.Text) & "','"
                    mySQL &= CheckString(txtMobNo.Text) & "','"
                    mySQL &= CheckString(txtEmail.Text) & "','"
                    mySQL &= CheckString(txtWeb.Text) & "','"
                    mySQL &= CheckString(txtForename.Text) & "','"
                    mySQL &= CheckString(txtSurname.Text) & "','"
                    mySQL &= CheckString(cboxTitle.Text) & "')"
                    myCmd.CommandText = mySQL
                    myCmd.Connection = .myOleConnection
                    myCmd.ExecuteScalar()
                    ' The outlet list is reloaded only once both rows are written, so a failed
                    ' address insert leaves the grid as it was.
                    Call PopOutlets()
                Catch ex As System.Exception
                    fault = True
                    cMsgBoxOK("Ok", "There was an Error Saving the New Outlet Address.", "Error", False, False)
                End Try
                If fault = False Then
                    cMsgBoxOK("Ok", "Please remember to add this outlet as a customer and make the 'Outlet No' and 'Customer No' the same so they link together.", "Information", False, False)
                End If
            End If
        End With
    End Sub

    Private Sub txtOutletNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOutletNo.EditValueChanged
    End Sub

    ''' <summary>
    ''' The key is dropped whenever AllowNumber returns True. That function's result alone decides
    ''' which keys this box rejects, and the same rule is used for the telephone, fax and mobile
    ''' boxes below.
    ''' </summary>
    Private Sub txtOutletNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOutletNo.KeyPress
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtTelNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelNo.EditValueChanged
    End Sub

    Private Sub txtTelNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFaxNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFaxNo.EditValueChanged
    End Sub

    Private Sub txtFaxNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtMobNo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobNo.EditValueChanged
    End Sub

    Private Sub txtMobNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobNo.KeyPress
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCredLimit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCredLimit.EditValueChanged
    End Sub

    ''' <summary>
    ''' Only digits, backspace (code 8) and a single decimal point (code 46) get through. For
    ''' example, with "12.5" in the box, typing "." finds a point at position 3, so the key is
    ''' dropped. Char.IsNumber also accepts non-ASCII digit characters. Pasted text skips this
    ''' handler, and CheckData's IsNumeric test still catches it.
    ''' </summary>
    Private Sub txtCredLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCredLimit.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            Dim lngNum As Integer
            If Asc(e.KeyChar).ToString <> 8 And Asc(e.KeyChar).ToString <> 46 Then
                e.Handled = True
            Else
                If Asc(e.KeyChar).ToString = 46 Then
                    lngNum = InStr(1, txtCredLimit.Text, ".")
                    If lngNum > 0 Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region " Update Outlet"

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If CheckData(True) = True Then
            UpdateOutlet()
        End If
    End Sub

    ''' <summary>
    ''' mySelRow is copied before PopOutlets reloads the grid, so the same row handle can be focused
    ''' again afterwards. The two UPDATE statements are independent: the address update still runs
    ''' when the main details update throws, and each failure shows its own message. The address row
    ''' is found by CUSTOMERID, the outlet seed written by AddNew.
    ''' </summary>
    Private Sub UpdateOutlet()
        With myDad
            Dim mySQL As String = ""
            Dim myCmd As New OleDbCommand
            Dim mySelect As Integer = mySelRow
            Try
                mySQL = "UPDATE s3SALESOUTLETS SET "
                mySQL &= "CUSTOMERNO=" & txtOutletNo.Text & ","
                mySQL &= "ACCOUNTNO='" & CheckString(txtAccNo.Text) & "',"
                mySQL &= "NAME='" & CheckString(txtOutletName.Text) & "',"
                ' A blank credit limit is written as 0 so the unquoted numeric assignment stays
                ' valid. For example, "" becomes CREDITLIMIT=0 and "500" becomes CREDITLIMIT=500.
                mySQL &= "CREDITLIMIT=" & If(Trim(txtCredLimit.Text) = "", "0", txtCredLimit.Text) & ","
                mySQL &= "STATUS=" & GetID("SYSID", "s3CUSTOMERSTATUS", "STATUS='" & CheckString(cboxStatus.Text) & "'", myDad).ToString & ","
                mySQL &= "TYPE=" & GetID("SYSID", "s3CUSTOMERTYPES", "DESCRIPTION='" & CheckString(cboxType.Text) & "'", myDad).ToString & ","
                ' The spin edit texts are put into the SQL as they are. ClearData's reset to "0"
                ' keeps them from being empty after a clear.
                mySQL &= "DISCOUNT=" & seDisc.Text & ","
                mySQL &= "MARKUP=" & seMarkUp.Text & ","
                mySQL &= "LASTUPDBY=" & myDad.UserId.ToString & ","
                mySQL &= "LDATETIME='" & Format(Now, cnstDTBINFORMAT & " HH:mm") & "',"
                mySQL &= "DISPDISC=" & seDispDisc.Text & ","
                mySQL &= "DIVISION=" & GetID("SYSID", "s3STAFFDIVISIONS", "DIVISION='" & CheckString(cboxDivision.Text) & "'", myDad).ToString
                mySQL &= " WHERE SYSID=" & myOutletID
                myCmd.CommandText = mySQL
                myCmd.Connection = .myOleConnection
                myCmd.ExecuteScalar()
            Catch ex As System.Exception
                cMsgBoxOK("Ok", "There was an Error Updating the Outlet Main Details. Please check and try again.", "Error", False, False)
            End Try
            Try
                mySQL = "UPDATE s3SALESOUTLETSADDRESSES SET "
                mySQL &= "ADDRESS1='" & CheckString(txtAdd1.Text) & "',"
                mySQL &= "ADDRESS2='" & CheckString(txtAdd2.Text) & "',"
                mySQL &= "ADDRESS3='" & CheckString(txtAdd3.Text) & "',"
                mySQL &= "ADDRESS4='" & CheckString(txtAdd4.Text) & "',"
                mySQL &= "ADDRESS5='" & CheckString(txtAdd5.Text) & "',"
                mySQL &= "POSTCODE='" & CheckString(bePostCode.Text) & "',"
                mySQL &= "TELNO='" & CheckString(txtTelNo.Text) & "',"
                mySQL &= "FAX='" & CheckString(txtFaxNo.Text) & "',"
                mySQL &= "MOBILE='" & CheckString(txtMobNo.Text) & "',"
                mySQL &= "EMAIL='" & CheckString(txtEmail.Text) & "',"
                mySQL &= "WEBSITE='" & CheckString(txtWeb.Text) & "',"
                mySQL &= "CONTACTFORENAME='" & CheckString(txtForename.Text) & "',"
                mySQL &= "CONTACTSURNAME='" & CheckString(txtSurname.Text) & "',"
                mySQL &= "CONTACTTITLE='" & CheckString(cboxTitle.Text) & "'"
                mySQL &= " WHERE CUSTOMERID=" & myOutletID
                myCmd.CommandText = mySQL
                myCmd.Connection = .myOleConnection
                myCmd.ExecuteScalar()
            Catch ex As System.Exception
                cMsgBoxOK("Ok", "There was an Error Updating the Outlet Address Details. Please check and try again.", "Error", False, False)
            End Try
            Call PopOutlets()
            GridViewOutlets.FocusedRowHandle = mySelect
        End With
    End Sub


    Private Sub seDisc_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seDisc.EditValueChanged

    End Sub

#End Region

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopOutlets()
    End Sub

#Region " Look Up Combos"

    ''' <summary>
    ''' The division list is rebuilt from s3STAFFDIVISIONS, in alphabetical order, on every button
    ''' press. New divisions therefore appear without reopening the form, and the text chosen is
    ''' what CheckData later validates.
    ''' </summary>
    Private Sub cboxDivision_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxDivision.ButtonPressed
        PopCombo(sender, "SELECT DIVISION FROM s3STAFFDIVISIONS ORDER BY DIVISION ASC", "DIVISION", True)
    End Sub

    Private Sub cboxDivision_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxDivision.SelectedIndexChanged
    End Sub

#End Region

    ''' <summary>
    ''' The caption is read from the hovered control through late binding. If reading it throws, or
    ''' it is empty, "Help" is used. ShowHelp receives this form's name and the control's name,
    ''' which together pick the help entry.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim myText As String
        Try
            myText = sender.text
        Catch ex As System.Exception
            myText = "Help"
        End Try
        If myText = "" Then myText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)
    End Sub

    ''' <summary>
    ''' Recurses into child containers before attaching to the container itself, so every control at
    ''' any depth gets a MouseHover handler. AddHandler does not check for an existing handler, so a
    ''' second call would attach DoHelp twice to each control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim mycont As Control

        For Each mycont In ParentCont.Controls
            If mycont.Controls.Count > 0 Then
                ItterateControls(mycont)
            End If
            Try
                AddHandler mycont.MouseHover, AddressOf DoHelp
            Catch ex As System.Exception

            End Try
        Next mycont
    End Sub

    ''' <summary>
    ''' The help handlers are attached once, when the form loads, after all designer controls exist.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#Region " Populate Ranges"
    ''' <summary>
    ''' The Tick column is added to the table before Fill, so it is the table's first column and the
    ''' query's ID, Range and CatType columns follow it. Its default of False leaves every loaded
    ''' range unticked. Only ranges with rAVAILABLE 'True' are listed, and the LEFT OUTER JOIN keeps
    ''' ranges with no category type, leaving CatType empty for them.
    ''' </summary>
    Private Sub PopRanges()
        Dim mySQL As String = ""
        Dim i As Short = 0
        Dim myCol As DataColumn
        myCol = New DataColumn("Tick")
        myCol.DataType = GetType(System.Boolean)
        myCol.DefaultValue = False
        mySQL = "SELECT s3RANGES.SYSID AS ID, s3RANGES.rRANGENAME AS Range, s3RANGECATTYPES.rDESCRIPTION AS CatType "
        mySQL &= "FROM s3RANGES LEFT OUTER JOIN "
        mySQL &= "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID "
        mySQL &= "WHERE (s3RANGES.rAVAILABLE = 'True') ORDER BY rRANGENAME"
        Dim myAdp As New OleDbDataAdapter(mySQL, myDad.myOleConnection)
        Dim myData As New DataTable("Ranges")
        myData.Columns.Add(myCol)
        myAdp.Fill(myData)
        gcRanges.DataSource = myData
        gvRanges.Columns("ID").Visible = False
        gvRanges.Columns("Range").Width = 120
        gvRanges.Columns("CatType").Width = 100
        gvRanges.Columns("Tick").OptionsColumn.ShowCaption = False
        gvRanges.Columns("Tick").Width = 40
        ' The loop starts at index 1, so column 0, the Tick column, is the only one left editable.
        ' The ID, Range and CatType columns become read-only.
        For i = 1 To gvRanges.Columns.Count - 1
            gvRanges.Columns(i).OptionsColumn.AllowEdit = False
        Next
    End Sub

#End Region

End Class
