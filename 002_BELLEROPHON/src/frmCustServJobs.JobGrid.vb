' Loads the department's helpdesk jobs into gridJobs. popJobGrid builds one query for
' staff-requested jobs and one for customer-requested jobs, and both get the same filter text.
' Each query goes through addCustomFields, which adds one string column per department custom
' field and fills it for every job. The two tables are then merged. On a single-job update only
' the focused grid row is overwritten; otherwise the grid is rebound and its columns rebuilt.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views

Partial Public Class frmCustServJobs
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub PopJobsList(Optional ByVal whereClause As String = "")
        popJobGrid(whereClause)
    End Sub

    ''' <summary>
    ''' Runs findJobs, then adds one String column per agHELPDESKMAIN row of the department, in
    ''' iORDER then SYSHELPDESKMAIN order, named and captioned by sDESC. A duplicate sDESC, or one
    ''' equal to a base column such as Status, makes Columns.Add throw outside any Catch.
    ''' </summary>
    Public Function addCustomFields(ByVal findJobs As String) As DataTable

        ''ADD CUSTOM FIELDS TO DATATABLE ret
        Dim bCustomFields As Boolean = False
        Dim dtData As New DataTable
        Dim adp As New OleDbDataAdapter(findJobs, myDad.myOleConnection)
        adp.Fill(dtData)

        Dim iInfoID As Integer = 0
        '' REQUERY THE DATABASE FOR THE CUSTOM FIELDS
        Dim myOleCommand As New OleDbCommand
        myOleCommand.Connection = myDad.myOleConnection

        Dim SQLStr As String = "SELECT SYSHELPDESKMAIN, sDESC, sTYPE FROM agHELPDESKMAIN " _
        & "WHERE iDEPTID= " & myDeptID & " ORDER BY iORDER, SYSHELPDESKMAIN"
        myOleCommand.CommandText = SQLStr
        Dim myOleReader As OleDbDataReader = myOleCommand.ExecuteReader
        Try
            While myOleReader.Read()
                Dim dc As New DataColumn
                dc.DataType = GetType(String)
                dc.ColumnName = myOleReader("sDESC")
                dc.Caption = myOleReader("sDESC")
                dtData.Columns.Add(dc)
                bCustomFields = True
            End While
        Finally
            myOleReader.Close()
        End Try
        ' Only runs when at least one custom column was added, and then issues one extra query per
        ' job row.
        If bCustomFields = True Then
            For Each DR As DataRow In dtData.Rows
                ' findJobs must return a "JobInfo ID" column, which popJobGrid selects. A null
                ' value there cannot convert to Integer and throws.
                iInfoID = DR("JobInfo ID")
                SQLStr = "SELECT agHELPDESKMAIN.SYSHELPDESKMAIN AS MAINID, agHELPDESKMAIN.sDESC AS DESCMAIN, agHELPDESKJOBINFO.sTEXT,agHELPDESKSUB.sDESC, STYPE FROM "
                SQLStr &= " agHELPDESKJOBINFO LEFT OUTER JOIN agHELPDESKSUB ON agHELPDESKJOBINFO.iTYPEID = agHELPDESKSUB.SYSHELPDESKSUB LEFT OUTER JOIN agHELPDESKJOBS ON "
                SQLStr &= " agHELPDESKJOBINFO.iJOBINFOID = agHELPDESKJOBS.iJOBINFOID LEFT OUTER JOIN agHELPDESKMAIN ON agHELPDESKSUB.iMAINID = agHELPDESKMAIN.SYSHELPDESKMAIN "
                ' Keeps only sub-items whose main field has a description and whose STYPE is not
                ' 'False'. Rows come in iMAINID order, so when one field has several rows the last
                ' one read wins.
                SQLStr &= " WHERE agHELPDESKJOBS.iJOBINFOID=" & CStr(iInfoID) & " AND agHELPDESKMAIN.sDESC IS NOT NULL AND STYPE <> 'False' ORDER BY iMAINID"
                myOleCommand.CommandText = SQLStr
                myOleReader = myOleCommand.ExecuteReader
                While myOleReader.Read()

                    ' A "Text" field shows the free text sTEXT, and any other type shows the
                    ' chosen sub-item's description. When DESCMAIN names no column in dtData, the
                    ' empty Catch leaves that cell null.
                    If FixNull(myOleReader("DESCMAIN")) <> "" Then
                        If FixNull(myOleReader("STYPE")) = "Text" Then
                            Try
                                DR(myOleReader("DESCMAIN")) = FixNull(myOleReader("sTEXT"))
                            Catch ex As Exception

                            End Try
                        Else
                            Try
                                DR(myOleReader("DESCMAIN")) = FixNull(myOleReader("sDESC"))
                            Catch ex As Exception

                            End Try
                        End If
                    End If
                End While
                myOleReader.Close()
            Next

        End If
        Return dtData
    End Function


    Public Sub popJobGrid(Optional ByVal whereClause As String = "")
        Cursor.Current = Cursors.WaitCursor



        'LOCATE JOBS FOR USER WHO ISN'T CUSTOMER
        'STAFF NAME WILL BE CAPTURED HERE AND FROM requestfrom
        Dim SQLStr, strOrder As String
        Dim iFindPos As Integer, sColToFind As String
        Dim myTempRow As DataRow

        ' Filter precedence: job number, then notes search, then legacy-number search, then
        ' myMum.sFilterString followed by DoNotIncludeSQLStr. GetDoNotIncludeID is called first,
        ' only on this path. A non-empty whereClause replaces all of this.
        If whereClause = "" Then
            GetDoNotIncludeID()
            If sJobNo <> "" Then
                ' NumberStyles.Integer allows surrounding spaces and a sign, so " 42" becomes
                ' "42". Text that is not an integer throws here, so only digits reach the SQL.
                strOrder = " AND agHELPDESKJOBS.iJOBNO=" & Long.Parse(sJobNo, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Else
                If sInfoSearch <> "" Then
                    ' UPPER on the column plus ToUpper on the search text makes the LIKE match
                    ' case-insensitive.
                    strOrder = " AND UPPER(agHELPDESKJOBS.sNOTES) LIKE '%" & CheckString(sInfoSearch).ToUpper & "%'"
                Else
                    If sLegacySearch <> "" Then
                        strOrder = " AND UPPER(agHELPDESKJOBS.LEGACYJOBNO) LIKE '%" & CheckString(sLegacySearch).ToUpper & "%'"
                    Else
                        strOrder = myMum.sFilterString & DoNotIncludeSQLStr
                    End If
                End If
            End If
        Else
            strOrder = whereClause
        End If


        ' Staff-request query. The WHERE tests on s3STAFF names and agHELPDESKUSERS.IDEPTID drop
        ' the rows that the outer joins left unmatched. [Days Left] is positive for a future
        ' estimate and negative once it has passed.
        SQLStr = "SELECT     agHELPDESKJOBS.iJOBNO AS [Job No], agHELPDESKJOBS.sREQTYPE AS [Request Type], s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Request From], "
        SQLStr &= " agHELPDESKUSERS.sFORENAME + ' ' + agHELPDESKUSERS.sSURNAME AS [Assigned To], cast(agHELPDESKJOBS.iPRIORITY as varchar(2)) + '. ' + agHELPDESKPRIORITY.sPRIORITY AS Priority, "
        SQLStr &= " agHELPDESKSTATUS.sSTATUS AS Status, agHELPDESKJOBS.dCLOSEDATE AS [Close Date], agHELPDESKJOBS.dESTCOMPDATE AS [Est Comp],datediff(d,getdate(),agHELPDESKJOBS.dESTCOMPDATE) as [Days Left], agHELPDESKJOBS.dLASTDATE AS [Last Update], "
        SQLStr &= " agHELPDESKJOBS.sLOGGEDBY AS [Logged By], agHELPDESKJOBS.dDATE AS [Init Log Date], agHELPDESKJOBS.sDESC AS [Job Desc], agHELPDESKJOBS.LEGACYJOBNO AS [Legacy No],"
        SQLStr &= " agHELPDESKJOBS.iJOBINFOID AS [JobInfo ID] "
        SQLStr &= " FROM         agHELPDESKJOBS LEFT OUTER JOIN"
        SQLStr &= " s3STAFF ON agHELPDESKJOBS.iREQUESTFROM = s3STAFF.SYSID LEFT OUTER JOIN"
        SQLStr &= " agHELPDESKUSERS ON agHELPDESKJOBS.iASSIGNEDTO = agHELPDESKUSERS.iSTAFFSYSID LEFT OUTER JOIN"
        SQLStr &= " agHELPDESKPRIORITY ON agHELPDESKJOBS.iPRIORITY = agHELPDESKPRIORITY.SYSHELPDESKPRIORITY LEFT OUTER JOIN"
        SQLStr &= " agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS = agHELPDESKSTATUS.SYSHELPDESKSTATUS"
        SQLStr &= " WHERE s3STAFF.FORENAME IS NOT NULL AND s3STAFF.SURNAME IS NOT NULL AND agHELPDESKJOBS.sREQTYPE = 'Staff' AND AGHELPDESKJOBS.IDEPTID = " & myDeptID & " AND agHELPDESKUSERS.IDEPTID = " & myDeptID

        ' Filter text containing " ORDER BY " is appended as-is, with no default status filter or
        ' ordering added. Other text gets " AND " prepended unless it already starts with " AND",
        ' then IJOBNO DESC ordering. For example "iSTATUS=2" becomes " AND iSTATUS=2 ORDER BY
        ' IJOBNO DESC". Empty text hides COMPLETED and CANCELLED jobs.
        If strOrder.Contains(" ORDER BY ") = True Then
            SQLStr &= strOrder
        Else
            If strOrder <> "" Then
                If strOrder.StartsWith(" AND") = False Then SQLStr &= " AND "
                SQLStr &= strOrder
            Else
                SQLStr &= " AND sSTATUS <> 'COMPLETED' AND SSTATUS <> 'CANCELLED'"
            End If
            SQLStr &= " ORDER BY IJOBNO DESC"
        End If

        Dim dtAdd As New DataTable
        dtAdd = addCustomFields(SQLStr)


        ' Customer-request query. It matches iREQUESTFROM to CUSTOMERNO rather than SYSID and
        ' keeps the same aliases and column order, so Merge lines the two tables up.
        SQLStr = "SELECT     agHELPDESKJOBS.iJOBNO AS [Job No], agHELPDESKJOBS.sREQTYPE AS [Request Type], s3CUSTOMER.NAME AS [Request From], "
        SQLStr &= " agHELPDESKUSERS.sFORENAME + ' ' + agHELPDESKUSERS.sSURNAME AS [Assigned To],  cast(agHELPDESKJOBS.iPRIORITY as varchar(2)) + '. ' + agHELPDESKPRIORITY.sPRIORITY AS Priority, "
        SQLStr &= " agHELPDESKSTATUS.sSTATUS AS Status, agHELPDESKJOBS.dCLOSEDATE AS [Close Date], agHELPDESKJOBS.dESTCOMPDATE AS [Est Comp], datediff(d,getdate(),agHELPDESKJOBS.dESTCOMPDATE) as [Days Left], agHELPDESKJOBS.dLASTDATE AS [Last Update], "
        SQLStr &= " agHELPDESKJOBS.sLOGGEDBY AS [Logged By], agHELPDESKJOBS.dDATE AS [Init Log Date], agHELPDESKJOBS.sDESC AS [Job Desc], agHELPDESKJOBS.LEGACYJOBNO AS [Legacy No],"
        SQLStr &= " agHELPDESKJOBS.iJOBINFOID AS [JobInfo ID]"
        SQLStr &= " FROM         agHELPDESKJOBS LEFT OUTER JOIN"
        SQLStr &= " s3CUSTOMER ON agHELPDESKJOBS.iREQUESTFROM = s3CUSTOMER.CUSTOMERNO LEFT OUTER JOIN"
        SQLStr &= " agHELPDESKUSERS ON agHELPDESKJOBS.iASSIGNEDTO = agHELPDESKUSERS.iSTAFFSYSID LEFT OUTER JOIN"
        SQLStr &= " agHELPDESKPRIORITY ON agHELPDESKJOBS.iPRIORITY = agHELPDESKPRIORITY.SYSHELPDESKPRIORITY LEFT OUTER JOIN"
        SQLStr &= " agHELPDESKSTATUS ON agHELPDESKJOBS.iSTATUS = agHELPDESKSTATUS.SYSHELPDESKSTATUS"
        SQLStr &= " WHERE s3CUSTOMER.NAME IS NOT NULL AND agHELPDESKJOBS.sREQTYPE = 'Customer' AND AGHELPDESKJOBS.IDEPTID = " & myDeptID & " AND agHELPDESKUSERS.IDEPTID = " & myDeptID

        If strOrder.Contains(" ORDER BY ") = True Then
            SQLStr &= strOrder
        Else
            If strOrder <> "" Then
                If strOrder.StartsWith(" AND") = False Then SQLStr &= " AND "
                SQLStr &= strOrder
            Else
                SQLStr &= " AND sSTATUS <> 'COMPLETED' AND SSTATUS <> 'CANCELLED'"
            End If
            SQLStr &= " ORDER BY IJOBNO DESC"
        End If

        Dim ds1 As New DataTable

        ds1 = addCustomFields(SQLStr)
        ' With no primary key set, Merge appends the staff rows after the customer rows. Each
        ' block keeps its own IJOBNO DESC order.
        ds1.Merge(dtAdd)

        Dim ds As New DataTable
        ds = ds1

        ' Needs both blnUpdate and sJobNo. The first returned row is copied by column position
        ' into the focused row, and only when the table and the view have the same column count;
        ' otherwise the grid is left unchanged.
        If blnUpdate = True And sJobNo <> "" Then
            ''UPDATING ONE RECORD IN THE GRID
            If ds.Rows.Count > 0 Then
                myTempRow = ds.Rows(0)
                Dim i As Integer = gridviewJobs.FocusedRowHandle
                sColToFind = ds.Columns(0).ColumnName
                If ds.Columns.Count = gridviewJobs.Columns.Count Then
                    For iFindPos = 0 To ds.Columns.Count - 1
                        gridviewJobs.SetRowCellValue(i, gridviewJobs.Columns.Item(iFindPos).FieldName, myTempRow(iFindPos))
                    Next
                End If
            End If
        Else
            'POPULATE THE DATAGRID WITH THE REQUIRED FIELDS DEFINED BY SQLSTR (above)()
            gridJobs.DataSource = ""
            ' Clearing the columns lets the grid regenerate them from ds, so the department's
            ' custom columns show up.
            gridviewJobs.Columns.Clear()
            gridJobs.DataSource = ds

            ' Kept in the data for addCustomFields but not shown.
            gridviewJobs.Columns("JobInfo ID").Visible = False

            ' RowCount counts the rows in the view, which may differ from ds.Rows.Count when the
            ' view is filtered.
            LblCount.Text = "Jobs in list: " & gridviewJobs.RowCount

        End If

        Cursor.Current = Cursors.Arrow
    End Sub
End Class
