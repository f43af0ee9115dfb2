' Fills the help-desk filter controls from database lookup tables and builds extra filter editors
' at run time. PopulateFilters clears every display list and its parallel ID list, creates or
' reuses the jobs form hosted on the second tab, then loads staff, status and priority rows into
' this form's ribbon repositories and that jobs form's combo boxes and arrays. It then removes the
' custom filter items added on an earlier call and adds one popup grid or combo box per
' department-defined category. PopCustomerFilter loads customers once, only after the jobs form
' has finished loading. GetDoNotIncludeID builds an SQL fragment that leaves out flagged statuses
' when ChkShowCancelled is off.
Imports System.Data.OleDb
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraBars

Partial Public Class frmCustServ
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads customer names into repositoryReqCust and their numbers into arrCust at matching
    ''' positions, so the Nth name maps to arrCust(N). It queries only when arrCust is empty, so
    ''' repeated calls reuse the cached list until PopulateFilters clears it.
    ''' </summary>
    Sub PopCustomerFilter()
        Dim myForm As frmCustServJobs
        ' This needs PopulateFilters to have already placed the jobs form as the first control on
        ' the second tab.
        myForm = tbMain.TabPages(1).Controls(0)

        ' No customer query runs while the jobs form reports that it is still loading.
        If myForm.blnLoading = True Then Exit Sub

        Dim rstMain As ADODB.Recordset
        'Populate Customers
        If arrCust.Count = 0 Then
            rstMain = New ADODB.Recordset
            mySQLString = "SELECT CUSTOMERNO, NAME FROM s3CUSTOMER"
            rstMain.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
         ADODB.LockTypeEnum.adLockUnspecified)
            ' RecordCount is checked before MoveFirst because ADO raises an error when MoveFirst
            ' is called on an empty recordset.
            If rstMain.RecordCount > 0 Then
                rstMain.MoveFirst()
                Do Until rstMain.EOF
                    repositoryReqCust.Items.Add(rstMain.Fields("NAME").Value)
                    arrCust.Add(rstMain.Fields("CUSTOMERNO").Value)
                    rstMain.MoveNext()
                Loop
            End If
            rstMain.Close()
        End If

    End Sub
    ''' <summary>
    ''' Each call rebuilds every filter source from scratch, and the clearing first stops repeated
    ''' calls from duplicating items. An exception anywhere ends the rebuild with a message box,
    ''' which can leave the lists partly filled.
    ''' </summary>
    Sub PopulateFilters()
        Try

            repositoryGivenTo.Items.Clear()
            repositoryStatus.Items.Clear()
            repositoryPriority.Items.Clear()
            repositoryReqStaff.Items.Clear()
            repositoryReqCust.Items.Clear()
            arrCust.Clear()
            arrStaff.Clear()
            arrStaffTo.Clear()

            Dim myForm As frmCustServJobs

            ' On the first call this creates and embeds the jobs form and docks frmDoc wired to
            ' it. Later calls find the existing instance as Controls(0).
            If tbMain.TabPages(1).Controls.Count = 0 Then
                myForm = New frmCustServJobs
                ' WinForms only lets a Form be added to another control's Controls collection once
                ' TopLevel is False.
                myForm.TopLevel = False
                myForm.Dock = DockStyle.Fill
                myForm.myDad = myDad
                myForm.myMum = Me
                myForm.myDeptID = myDeptID
                myForm.Visible = True
                tbMain.TabPages(1).Controls.Add(myForm)

                frmDoc.myDad = myDad
                frmDoc.myMumHelpDesk = myForm
                frmDoc.docCategory = "Helpdesk"
                frmDoc.btnSearchCust.Text = "Document Job Search"
                frmDoc.TopLevel = False
                frmDoc.Visible = True
                frmDoc.Visible = False   ' (in no parent: unseen, as on Windows)
                frmDoc.Dock = DockStyle.Fill
                frmDoc.BringToFront()
                frmDoc.popDocGrid("")
            Else
                myForm = tbMain.TabPages(1).Controls(0)
            End If

            myForm.comboboxAssigned.Properties.Items.Clear()
            myForm.comboboxRequest.Properties.Items.Clear()
            myForm.comboboxPriority.Properties.Items.Clear()
            myForm.comboboxStatus.Properties.Items.Clear()
            myForm.memoexAdd.EditValue = ""

            Dim rstMain As New ADODB.Recordset
            mySQLString = "SELECT s3STAFF.SYSID, s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFF.ENABLED, s3STAFF.USERID, s3STAFF.DEPARTMENT FROM s3STAFF WHERE ENABLED='True' ORDER BY s3STAFF.FORENAME,s3STAFF.SURNAME"

            rstMain.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
         ADODB.LockTypeEnum.adLockUnspecified)
            ' This gives arrRequestFrom one slot per enabled staff row. With zero rows the ReDim
            ' to -1 yields an empty array.
            ReDim myForm.arrRequestFrom(rstMain.RecordCount - 1)
            Dim mySQLString2 As String = ""
            If rstMain.RecordCount > 0 Then
                rstMain.MoveFirst()
                For iAloop = 0 To rstMain.RecordCount - 1
                    ' For each staff member, a scalar lookup checks whether they are a help-desk
                    ' user for this department. For example, myDeptID 4 and USERID 17 give the
                    ' condition iDEPTID=4 AND iUSERID=17.
                    mySQLString2 = "SELECT SYSHELPDESKUSERS FROM agHELPDESKUSERS WHERE iDEPTID=" & _
                    myDeptID.ToString & " AND iUSERID=" & s3GBCode.FixNull(rstMain.Fields("USERID").Value).ToString()
                    myExec.CommandText = mySQLString2
                    myExec.Connection = myDad.myOleConnection
                    Dim myValue As Object = myExec.ExecuteScalar
                    ' ExecuteScalar returns Nothing when no row matches, so only registered users
                    ' reach repositoryGivenTo and arrStaffTo. Every enabled staff member still
                    ' goes into the requester lists below.
                    If myValue Is Nothing Then
                    Else
                        'Allocated To DDL
                        repositoryGivenTo.Items.Add(rstMain.Fields("FORENAME").Value + " " + rstMain.Fields("SURNAME").Value)
                        arrStaffTo.Add(rstMain.Fields("SYSID").Value)
                    End If
                    ' repositoryReqStaff, arrStaff, arrRequestFrom and comboboxRequest all receive
                    ' each row at the same position, so index iAloop means the same person in
                    ' each.
                    repositoryReqStaff.Items.Add(rstMain.Fields("FORENAME").Value + " " + rstMain.Fields("SURNAME").Value)
                    arrStaff.Add(rstMain.Fields("SYSID").Value)
                    myForm.arrRequestFrom(iAloop).Forename = rstMain.Fields("FORENAME").Value
                    myForm.arrRequestFrom(iAloop).Surname = rstMain.Fields("SURNAME").Value
                    myForm.arrRequestFrom(iAloop).SYSID = rstMain.Fields("SYSID").Value
                    myForm.comboboxRequest.Properties.Items.Add(rstMain.Fields("FORENAME").Value + " " + rstMain.Fields("SURNAME").Value)
                    rstMain.MoveNext()
                Next
            End If
            rstMain.Close()

            'Populate Status'
            mySQLString = "SELECT SYSHELPDESKSTATUS, sSTATUS FROM agHELPDESKSTATUS"
            rstMain.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
               ADODB.LockTypeEnum.adLockUnspecified)
            ' The status rows fill myForm.arrStatus, this form's arrStatus and both status lists
            ' in the same order, so index i in any of them refers to the same SYSHELPDESKSTATUS.
            ReDim myForm.arrStatus(rstMain.RecordCount - 1)
            arrStatus.Clear()
            If rstMain.RecordCount > 0 Then
                rstMain.MoveFirst()
                For iAloop = 0 To rstMain.RecordCount - 1
                    myForm.arrStatus(iAloop).SYSID = rstMain.Fields("SYSHELPDESKSTATUS").Value
                    arrStatus.Add(rstMain.Fields("SYSHELPDESKSTATUS").Value)
                    myForm.arrStatus(iAloop).StatusDesc = rstMain.Fields("sSTATUS").Value
                    repositoryStatus.Items.Add(rstMain.Fields("sSTATUS").Value)
                    myForm.comboboxStatus.Properties.Items.Add(rstMain.Fields("sSTATUS").Value)
                    rstMain.MoveNext()
                Next
            End If
            rstMain.Close()

            mySQLString = "SELECT SYSHELPDESKPRIORITY, sPRIORITY FROM agHELPDESKPRIORITY"
            rstMain.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
               ADODB.LockTypeEnum.adLockUnspecified)
            ' Priorities follow the same pattern, keeping arrPriority, myForm.arrPriority and both
            ' priority lists index-aligned.
            ReDim myForm.arrPriority(rstMain.RecordCount - 1)
            arrPriority.Clear()
            If rstMain.RecordCount > 0 Then
                rstMain.MoveFirst()
                For iAloop = 0 To rstMain.RecordCount - 1
                    myForm.arrPriority(iAloop).SYSID = rstMain.Fields("SYSHELPDESKPRIORITY").Value
                    arrPriority.Add(rstMain.Fields("SYSHELPDESKPRIORITY").Value)
                    myForm.arrPriority(iAloop).PriorityDesc = rstMain.Fields("sPRIORITY").Value
                    repositoryPriority.Items.Add(rstMain.Fields("sPRIORITY").Value)
                    myForm.comboboxPriority.Properties.Items.Add(rstMain.Fields("sPRIORITY").Value)
                    rstMain.MoveNext()
                Next
            End If
            rstMain.Close()

            ' This loop removes the custom items added by an earlier call before new ones are
            ' built. The index advances only when nothing was removed, because RemoveAt shifts the
            ' next link into the current slot. For example, links [A, CustomComboX, CustomMultiY,
            ' B] remove both custom links while the index stays at 1, then step past B.
            iAloop = 0
            Do While iAloop < rpgFilter.ItemLinks.Count
                Dim blnDeleted As Boolean = False
                If TypeOf rpgFilter.ItemLinks.Item(iAloop) Is DevExpress.XtraBars.BarEditItemLink Then
                    Dim blt As DevExpress.XtraBars.BarEditItemLink = rpgFilter.ItemLinks(iAloop)
                    Dim sName As String = blt.Edit.Name
                    ' A link matches on either its editor name or its item name. Both names are
                    ' given these same prefixes when the items are created below.
                    If blt.Edit.Name.StartsWith("CustomMulti") Or blt.Edit.Name.StartsWith("CustomCombo") Or _
                    blt.Item.Name.StartsWith("CustomMulti") Or blt.Item.Name.StartsWith("CustomCombo") Then
                        rpgFilter.ItemLinks.RemoveAt(iAloop)
                        blnDeleted = True
                    End If
                End If
                If blnDeleted = False Then iAloop += 1
            Loop
            ' Each agHELPDESKMAIN row for this department becomes one ribbon filter. sTYPE picks
            ' the editor, and a row with any other type adds nothing.
            Dim whereIDstr As String = "WHERE iDEPTID = " & myDeptID.ToString
            mySQLString = "SELECT SYSHELPDESKMAIN, sDESC, sTYPE FROM agHELPDESKMAIN " & whereIDstr

            rstMain.Open(mySQLString, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
             ADODB.LockTypeEnum.adLockUnspecified)
            If rstMain.RecordCount > 0 Then
                rstMain.MoveFirst()
                Do Until rstMain.EOF
                    ' A "Check" category gets a popup container holding a grid. The grid is bound
                    ' to that category's agHELPDESKSUB rows, pulled through the OLE DB connection.
                    If rstMain.Fields("sTYPE").Value = "Check" Then
                        Dim mi As New BarEditItem
                        Dim ch As New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
                        Dim gc As New DevExpress.XtraGrid.GridControl
                        Dim pp As New DevExpress.XtraEditors.PopupContainerControl
                        Dim capText As String = rstMain.Fields("sDESC").Value
                        mi.Caption = rstMain.Fields("sDESC").Value
                        mi.Name = "CustomMulti" + rstMain.Fields("sDESC").Value
                        mi.Width = 70
                        gc.Name = "CustomMulti" + rstMain.Fields("sDESC").Value
                        ch.Name = "CustomMulti" + rstMain.Fields("sDESC").Value
                        gc.Dock = DockStyle.Fill
                        Dim sSQL As String = "SELECT SYSHELPDESKSUB, agHELPDESKSUB.sDESC AS Description FROM agHELPDESKMAIN RIGHT OUTER JOIN agHELPDESKSUB ON agHELPDESKMAIN.SYSHELPDESKMAIN = agHELPDESKSUB.iMAINID WHERE SYSHELPDESKMAIN=" & rstMain.Fields("SYSHELPDESKMAIN").Value.ToString
                        Dim oleda As New OleDbDataAdapter(sSQL, myDad.myOleConnection)
                        Dim dtab As New System.Data.DataTable(rstMain.Fields("sDESC").Value)
                        oleda.Fill(dtab)
                        gc.DataSource = dtab
                        pp.Controls.Add(gc)
                        ch.PopupControl = pp
                        mi.Edit = ch
                        rpgFilter.ItemLinks.Add(mi)
                        ' GridViewRegistered is attached only after the grid is bound, placed in
                        ' the popup and the item is linked into the ribbon.
                        AddHandler gc.ViewRegistered, AddressOf Me.GridViewRegistered
                    ElseIf rstMain.Fields("sTYPE").Value = "List" Then
                        ' A "List" category gets a plain combo box. Its items are the sub-item
                        ' descriptions, and their SYSHELPDESKSUB IDs go to arrayComboFilter at
                        ' matching positions.
                        Dim ch As New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
                        Dim mi As New BarEditItem
                        mi.Edit = ch
                        mi.Caption = rstMain.Fields("sDESC").Value
                        mi.Name = "CustomCombo" + rstMain.Fields("sDESC").Value
                        ch.Name = "CustomCombo" + rstMain.Fields("sDESC").Value
                        mi.Width = 70
                        ' arrayComboFilter is cleared for each List category, so after the loop it
                        ' holds only the IDs of the last List category read.
                        arrayComboFilter.Clear()
                        Dim sS As String = "SELECT SYSHELPDESKSUB, agHELPDESKSUB.sDESC AS Description FROM agHELPDESKMAIN RIGHT OUTER JOIN agHELPDESKSUB ON agHELPDESKMAIN.SYSHELPDESKMAIN = agHELPDESKSUB.iMAINID WHERE SYSHELPDESKMAIN=" & rstMain.Fields("SYSHELPDESKMAIN").Value.ToString
                        Dim rst As New ADODB.Recordset
                        rst.Open(sS, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, _
                            ADODB.LockTypeEnum.adLockUnspecified)
                        If rst.RecordCount > 0 Then
                            rst.MoveFirst()
                            Do Until rst.EOF
                                ch.Items.Add(rst.Fields("Description").Value)
                                arrayComboFilter.Add(rst.Fields("SYSHELPDESKSUB").Value)
                                rst.MoveNext()
                            Loop
                        End If
                        rst.Close()
                        rpgFilter.ItemLinks.Add(mi)
                    End If
                    rstMain.MoveNext()
                Loop
            End If
            rstMain.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "There was an error populating the filters.", "Error", False, False)
        End Try

    End Sub
    ''' <summary>
    ''' Builds DoNotIncludeSQLStr as a chain of AND conditions for appending to a jobs query. For
    ''' example, flagged statuses 3 and 7 produce " AND agHELPDESKJOBS.istatus &lt;&gt; '3' AND
    ''' agHELPDESKJOBS.istatus &lt;&gt; '7' " with extra spacing. When ChkShowCancelled is checked
    ''' the string stays a single space.
    ''' </summary>
    Private Sub GetDoNotIncludeID()
        Try
            DoNotIncludeSQLStr = " "
            If ChkShowCancelled.EditValue = False Then
                Dim rs As New ADODB.Recordset
                Dim mySQLString As String
                mySQLString = "select SYSHELPDESKSTATUS from agHELPDESKSTATUS where DONOTINCLUDE = 'True'"
                rs.ActiveConnection = myDad.myConnection

                rs.Open(mySQLString)
                ' With no flagged statuses MoveFirst raises an error, and the Catch resets the
                ' string, so the result is no extra conditions.
                rs.MoveFirst()
                Do Until rs.EOF
                    DoNotIncludeSQLStr = DoNotIncludeSQLStr + "   AND agHELPDESKJOBS.istatus <> '" + rs.Fields("SYSHELPDESKSTATUS").Value.ToString + "' "
                    rs.MoveNext()
                Loop

                rs.Close()
            End If
        Catch ex As Exception
            ' Any failure, including one partway through the loop, leaves just a single space, so
            ' the caller's query gets no partial clause.
            DoNotIncludeSQLStr = " "
        End Try
    End Sub

End Class
