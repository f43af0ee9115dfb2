' Lists every sales outlet in a grid and shows the focused outlet's main record and its first
' address in the edit controls. FormStart fills the grid, then the range data unless this is the
' help desk version, then the four lookup combos. Focusing a grid row reads its hidden ID into
' myOutletID and drives GetOutletMain, GetOutletAdd and, outside the help desk version,
' PopRangeDiscs. Lookup combos are filled by PopCombo at start and filled again from their tables
' on each button press.
Imports System.Drawing.Printing
Imports System.Security.Principal


Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Partial Public Class frmSalesOutlets
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl

#Region "Form and grid constructors"

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure clearing myMum.bOutlet still lets
    ''' DelUserScreen run. Any exception from either step is swallowed while the form is disposed.
    ''' </summary>
    Private Sub frmSalesOutlets_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bOutlet = False
        Catch
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch
        End Try
    End Sub


#End Region

#Region "Form operational code"
    Public Sub FormStart()
        'Populate control objects
        PopOutlets()

        ' The same help desk flag also skips PopRangeDiscs and the postcode lookup, so no range
        ' tab or range data is used in that version.
        If s3GBCode.cnstbHelpDeskVer = True Then
            xtcOutletMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        Else
            PopRanges()
        End If

        ' The final False fills each combo without opening its dropdown. The button handlers pass
        ' True instead.
        PopCombo(cboxStatus, "SELECT STATUS FROM s3CUSTOMERSTATUS", "STATUS", False)
        PopCombo(cboxType, "SELECT DESCRIPTION FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION ASC", "DESCRIPTION", False)
        PopCombo(cboxDivision, "SELECT DIVISION FROM s3STAFFDIVISIONS ORDER BY DIVISION ASC", "DIVISION", False)
        PopCombo(cboxTitle, "SELECT TITLE FROM s3TITLES", "TITLE", False)

        ' The label gets the currency symbol appended; with a symbol of "£" it reads "Credit Limit
        ' £".
        lblCredLimit.Text = "Credit Limit " & s3GBCode.cnstCurrSymbol
    End Sub

    Private Sub PopOutlets()
        '   Here we pass a query/datatable and datasource the 'mygrid' object.
        '   It is then populated with the return of the query.
        Dim myAdapt As System.Data.OleDb.OleDbDataAdapter
        Dim myTable As DataTable

        Dim mySQL As String = ""
        ' Grid columns follow this SELECT order: 0 is ID, hidden below, then name, outlet number
        ' and account number. FocusedRowChanged reads ID by its alias, but the width settings use
        ' positions, so reordering the SELECT shifts them.
        mySQL = "SELECT SYSID AS ID, NAME as [Outlet Name], CUSTOMERNO as [Outlet No], ACCOUNTNO as [Account No] "
        mySQL &= "FROM s3SALESOUTLETS ORDER BY NAME ASC"

        myAdapt = New System.Data.OleDb.OleDbDataAdapter(mySQL, myDad.myOleConnection)
        myTable = New DataTable("Tables")
        myAdapt.Fill(myTable)

        'Populate the grid control using the dataset as the datasource.
        GridOutlets.DataSource = myTable
        Me.GridViewOutlets.Columns(0).Visible = False
        Me.GridViewOutlets.Columns(1).Width = 120
        Me.GridViewOutlets.Columns(2).Width = 70
        Me.GridViewOutlets.Columns(3).Width = 75

        Me.GridOutlets.Focus()

    End Sub

    Private Sub GridViewOutlets_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridViewOutlets.FocusedRowChanged
        ' Only handles of 0 or more are data rows. Other handles are skipped, so the detail fields
        ' keep the last outlet shown.
        If GridViewOutlets.FocusedRowHandle >= 0 Then
            mySelRow = GridViewOutlets.FocusedRowHandle
            myOutletID = GridViewOutlets.GetRowCellValue(mySelRow, "ID").ToString
            GetOutletMain(myOutletID)
            GetOutletAdd(myOutletID)
            If s3GBCode.cnstbHelpDeskVer = False Then
                PopRangeDiscs(myOutletID)
            End If
        End If

    End Sub

    Private Sub GetOutletMain(ByVal myOutletID As String)
        Dim rs As New ADODB.Recordset
        Dim mySQL As String = ""
        ' CLng makes the grid's ID text numeric before it goes into the SQL. A non-numeric ID
        ' throws here.
        mySQL = "SELECT TOP 1 * FROM s3SALESOUTLETS WHERE SYSID=" & CLng(myOutletID).ToString
        ' Cursor type 1 is ADO's keyset cursor, which gives a real RecordCount for the check
        ' below. A forward-only cursor would report -1.
        rs.Open(mySQL, myDad.myConnection, 1, -1)

        ' The Try starts after Open, so Close runs only for a recordset that opened.
        Try
            If rs.RecordCount > 0 Then
                ' CStr throws on a DBNull field, unlike the Convert.ToString calls in
                ' GetOutletAdd. The myOld fields keep the loaded outlet number, account number and
                ' name next to the edited text.
                Me.txtOutletNo.Text = CStr(rs.Fields("CUSTOMERNO").Value)
                myOldOutletNo = CStr(rs.Fields("CUSTOMERNO").Value)
                Me.txtAccNo.Text = CStr(rs.Fields("ACCOUNTNO").Value)
                myOldAccNo = CStr(rs.Fields("ACCOUNTNO").Value)
                Me.txtOutletName.Text = CStr(rs.Fields("NAME").Value)
                myOldOutletName = CStr(rs.Fields("NAME").Value)
                Me.txtCredLimit.Text = CStr(s3GBCode.FixNullDbl(rs.Fields("CREDITLIMIT").Value))
                ' Status, type and division are stored as SYSID keys and turned into display text
                ' by GetText. A STATUS of 3 builds the condition "SYSID=3" on s3CUSTOMERSTATUS.
                Me.cboxStatus.Text = s3GBCode.GetText("STATUS", "s3CUSTOMERSTATUS", "SYSID=" & s3GBCode.FixNullInt(rs.Fields("STATUS").Value).ToString, myDad)
                Me.cboxType.Text = s3GBCode.GetText("DESCRIPTION", "s3CUSTOMERTYPES", "SYSID=" & s3GBCode.FixNullInt(rs.Fields("TYPE").Value).ToString, myDad)
                Me.cboxDivision.Text = s3GBCode.GetText("DIVISION", "s3STAFFDIVISIONS", "SYSID=" & s3GBCode.FixNullInt(rs.Fields("DIVISION").Value).ToString, myDad)
                Me.seDisc.Text = CStr(rs.Fields("DISCOUNT").Value)
                Me.seDispDisc.Text = CStr(rs.Fields("DISPDISC").Value)
                Me.seMarkUp.Text = CStr(rs.Fields("MARKUP").Value)
            End If
        Finally
            rs.Close()
        End Try
    End Sub

    Private Sub GetOutletAdd(ByVal myOutletID As String)
        Dim rs As New ADODB.Recordset
        Dim mySQL As String = ""
        ' Addresses are keyed on the outlet's SYSID. Only the first matching address is shown. If
        ' there is none, the address fields are cleared.
        mySQL = "SELECT TOP 1 * FROM s3SALESOUTLETSADDRESSES WHERE CUSTOMERID=" & CLng(myOutletID).ToString
        rs.Open(mySQL, myDad.myConnection, 1, -1)

        Try
            If rs.RecordCount > 0 Then
                ' Convert.ToString returns an empty string for DBNull, so blank address columns
                ' show as empty boxes.
                Me.txtAdd1.Text = Convert.ToString(rs.Fields("ADDRESS1").Value)
                Me.txtAdd2.Text = Convert.ToString(rs.Fields("ADDRESS2").Value)
                Me.txtAdd3.Text = Convert.ToString(rs.Fields("ADDRESS3").Value)
                Me.txtAdd4.Text = Convert.ToString(rs.Fields("ADDRESS4").Value)
                Me.txtAdd5.Text = Convert.ToString(rs.Fields("ADDRESS5").Value)
                Me.bePostCode.Text = Convert.ToString(rs.Fields("POSTCODE").Value)
                Me.txtTelNo.Text = Convert.ToString(rs.Fields("TELNO").Value)
                Me.txtFaxNo.Text = Convert.ToString(rs.Fields("FAX").Value)
                Me.txtMobNo.Text = Convert.ToString(rs.Fields("MOBILE").Value)
                Me.txtEmail.Text = Convert.ToString(rs.Fields("EMAIL").Value)
                Me.txtWeb.Text = Convert.ToString(rs.Fields("WEBSITE").Value)
                Me.cboxTitle.Text = Convert.ToString(rs.Fields("CONTACTTITLE").Value)
                Me.txtForename.Text = Convert.ToString(rs.Fields("CONTACTFORENAME").Value)
                Me.txtSurname.Text = Convert.ToString(rs.Fields("CONTACTSURNAME").Value)
            Else
                ' Without these clears, an outlet with no address row would keep showing the
                ' previous outlet's address.
                Me.txtAdd1.Text = ""
                Me.txtAdd2.Text = ""
                Me.txtAdd3.Text = ""
                Me.txtAdd4.Text = ""
                Me.txtAdd5.Text = ""
                Me.bePostCode.Text = ""
                Me.txtTelNo.Text = ""
                Me.txtFaxNo.Text = ""
                Me.txtMobNo.Text = ""
                Me.txtEmail.Text = ""
                Me.txtWeb.Text = ""
                Me.cboxTitle.Text = ""
                Me.txtForename.Text = ""
                Me.txtSurname.Text = ""
            End If
        Finally
            rs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the items, then adds the named field of each row in query order. An empty result
    ''' leaves the list empty. The RecordCount test depends on the keyset cursor opened here.
    ''' </summary>
    Private Overloads Sub PopCombo(ByVal myCBox As ComboBoxEdit, ByVal mySQL As String, ByVal myField As String, Optional ByVal bShowPop As Boolean = True)
        Dim rs As New ADODB.Recordset
        rs.Open(mySQL, myDad.myConnection, 1, -1)
        myCBox.Properties.Items.Clear()
        If rs.RecordCount > 0 Then
            rs.MoveFirst()
            While rs.EOF = False
                myCBox.Properties.Items.Add(rs.Fields(myField).Value)
                rs.MoveNext()
            End While
        End If
        rs.Close()

        ' Only the button-press callers open the dropdown, so the user sees the freshly loaded
        ' list.
        If bShowPop = True Then myCBox.ShowPopup()

    End Sub

    ''' <summary>
    ''' Each press queries the table again, so rows added since the form opened appear. sender is
    ''' passed on as the ComboBoxEdit.
    ''' </summary>
    Private Sub cboxStatus_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxStatus.ButtonPressed
        PopCombo(sender, "SELECT STATUS FROM s3CUSTOMERSTATUS", "STATUS", True)
    End Sub

    Private Sub cboxStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxStatus.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Types are loaded sorted by description, the same as in FormStart.
    ''' </summary>
    Private Sub cboxType_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxType.ButtonPressed
        PopCombo(sender, "SELECT DESCRIPTION FROM s3CUSTOMERTYPES ORDER BY DESCRIPTION ASC", "DESCRIPTION", True)
    End Sub

    Private Sub cboxType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The title list is loaded from s3TITLES, the same as in FormStart. GetOutletAdd sets this
    ''' combo's text from CONTACTTITLE.
    ''' </summary>
    Private Sub cboxTitle_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cboxTitle.ButtonPressed
        PopCombo(sender, "SELECT TITLE FROM s3TITLES", "TITLE", True)
    End Sub

    Private Sub cboxTitle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxTitle.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The postcode button passes the editor's current text to GetAddFromDB. In the help desk
    ''' version the button does nothing.
    ''' </summary>
    Private Sub bePostCode_ButtonPressed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles bePostCode.ButtonPressed
        If s3GBCode.cnstbHelpDeskVer = False Then
            GetAddFromDB(sender.text)
        End If
    End Sub

#End Region

End Class
