' Shows the saw batches for one machine and date range, and lets the user reorder them, move one
' to another saw, list its orders, search by batch or sales order, and print barcode sheets.
' FrmStart must run first: it fills two machine pickers, each a visible name list paired by index
' with a hidden list bound to machine ids, and then RefreshList builds the batch ListView. Most
' other handlers read fixed sub-item columns of that ListView and write back to s3SAWLIST, then
' call RefreshList again. Every query goes through myDad, using its ADODB connection for
' recordsets and its OleDb connection for commands. The print handler keeps its page position in
' form-level fields between PrintPage calls.
#Region "Imports"
Imports System.Data.OleDb


#End Region

Public Class frmBatchSched
    Inherits System.Windows.Forms.Form
#Region "Declarations"
#Region "Variables"

    ''' <summary>
    ''' Supplies both database connections used by every query, and is passed to DelUserScreen and
    ''' ShowHelp.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Only its bBatchSched flag is touched, and it is cleared when this form is disposed.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Vertical drawing position on the current printed page, in millimetres because the page unit
    ''' is set to millimetres. It is reset to 10 for each new page.
    ''' </summary>
    Public myPrintDown As Short = 10
    ''' <summary>
    ''' Holds the batch-number text of the row currently being drawn on a barcode page.
    ''' </summary>
    Public myPrintOrderNo As String = ""
    Public myPrintMode As String = ""
    ''' <summary>
    ''' Set inside the page loop when a page fills up with rows still left, and consumed right after
    ''' the loop to request another page.
    ''' </summary>
    Public myPrintMorePages As Boolean = False
    ''' <summary>
    ''' ListView index of the first batch to draw on the next printed page.
    ''' </summary>
    Public myPrintStart As Short = 0
    ''' <summary>
    ''' Page number shown in the printed header; set back to 1 once the last page is done.
    ''' </summary>
    Public myPrintPageNo As Short = 1

#End Region

#Region "Properties"


#End Region

#End Region


    ''' <summary>
    ''' Paints a diagonal gradient from white to the shared standard colour. On Error Resume Next
    ''' means that if the brush cannot be built, for example for an empty client area, only the base
    ''' background shows.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim myBrush As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(myBrush, ClientRectangle)
        myBrush.Dispose()
    End Sub


    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Each clean-up step has its own Try, so a failure clearing the parent flag does not skip
    ''' removing the user-screen record.
    ''' </summary>
    Private Sub frmBatchSched_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        Try
            myMum.bBatchSched = False
        Catch ex As Exception

        End Try

        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Load and applies the shared skin.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Reads agMACHINES twice with the same SQL. The ADODB pass fills the visible dropdown with
    ''' names, and the OleDb pass fills a table bound to the hidden list, which displays
    ''' sSYSMACHINES ids. Both are sorted by sMNAME, so dropdown index i matches hidden row i.
    ''' </summary>
    Public Sub batchRefreshMachinesLoad()
        MachineRefreshDropdown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Dim myLoadSQL As String = ""
        Dim myLoadRS As New ADODB.Recordset
        Dim adapter As OleDbDataAdapter
        Dim dt As DataTable
        myLoadSQL = "SELECT sSYSMACHINES, sMNAME FROM agMACHINES ORDER BY sMNAME asc"
        ' A keyset cursor is used so that RecordCount reports a real count for the check below.
        myLoadRS.Open(myLoadSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        adapter = New OleDbDataAdapter(myLoadSQL, myDad.myOleConnection)
        dt = New DataTable("Machines")
        adapter.Fill(dt)

        hiddenBatchRefreshList.DataSource = dt
        hiddenBatchRefreshList.DisplayMember = "sSYSMACHINES"
        If myLoadRS.RecordCount > 0 Then
            myLoadRS.MoveFirst()

            While Not myLoadRS.EOF
                MachineRefreshDropdown.Properties.Items.Add(myLoadRS.Fields("sMNAME").Value)
                myLoadRS.MoveNext()
            End While

        End If
        myLoadRS.Close()
        ' Selecting the first machine lets the SelectedIndexChanged handler mirror it onto the
        ' hidden list, so RefreshList can read a machine id.
        MachineRefreshDropdown.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Keeps the hidden id list on the same row as the visible name, which relies on both lists
    ''' being filled in the same order.
    ''' </summary>
    Private Sub MachineRefreshDropdown_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MachineRefreshDropdown.SelectedIndexChanged
        hiddenBatchRefreshList.SelectedIndex = MachineRefreshDropdown.SelectedIndex
    End Sub

    ''' <summary>
    ''' Fills lbBatchShed with one row per batch and clears the order list. When myWhere is given,
    ''' it replaces the whole filter, including GROUP BY and ORDER BY, so callers must supply those
    ''' clauses themselves.
    ''' </summary>
    Private Sub RefreshList(Optional ByVal myWhere As String = "")
        Dim myCut, myTot As Integer
        lbBatchShed.Items.Clear()
        lvOrders.Items.Clear()
        Dim myBatchSQL As String = ""
        Dim myBatchRS As ADODB.Recordset
        Dim myRecSQL As String
        Dim lview As ListViewItem
        Dim a As Integer
        ' The hidden list text is converted to a Long before the Try, so non-numeric text throws
        ' to the caller.
        Dim machine As Long = hiddenBatchRefreshList.Text
        ' The default filter keeps batches added between the two pickers inclusive on this saw.
        ' Grouping by batch and sequence gives one row per batch, ordered by BATCHSEQ.
        myBatchSQL = "(dateAdded<='" & Format(dtTo.Value, "MM/dd/yyyy") & "') AND (SAW = " & machine.ToString & ") AND (dateAdded>='" & Format(dtFrom.Value, "MM/dd/yyyy") & "') group by batchno,batchseq ORDER BY BATCHSEQ"
        If myWhere <> "" Then
            myBatchSQL = myWhere
        End If

        ' Per-batch subqueries return the first row's date (style 106) and time (style 108), its
        ' colour value, its missing flag and its user. PARTS is the total quantity, and CUT is the
        ' quantity with cutstatus 3, or 0 when there is none.
        myRecSQL = "SELECT DISTINCT a.BATCHNO,a.BATCHSEQ ," & _
        "CONVERT(char(11),(SELECT top 1 DATEADDED from s3SAWLIST b WHERE b.BATCHNO=a.BATCHNO),106) AS dDATE ," & _
        "CONVERT(char(8),(SELECT top 1 TIMEADDED from s3SAWLIST b WHERE b.BATCHNO=a.BATCHNO),108) AS dTIME ," & _
        "(SELECT cCOLOR from s3COLOURS " & _
        "WHERE SYSID=(SELECT TOP 1 COLOUR from s3SAWLIST WHERE BATCHNO=a.BATCHNO))as COLOR ," & _
        "(SELECT TOP 1 MISSING from s3SAWLIST WHERE BATCHNO=a.BATCHNO)as MISSING ," & _
        "(SELECT sum (qty) FROM s3SAWLIST WHERE BATCHNO=a.BATCHNO) as  PARTS ," & _
        "(SELECT USERNAME FROM s3USER WHERE SYSID=(SELECT TOP 1 USERADDED from " & _
        "s3SAWLIST where batchno=a.BATCHNO)) as  [USER] ," & _
        "isNULL((SELECT sum (qty) FROM s3SAWLIST WHERE BATCHNO=a.BATCHNO and " & _
        "cutstatus=3),0) as  " & _
        "CUT from s3SAWLIST a " & _
        "WHERE " & myBatchSQL

        myBatchRS = New ADODB.Recordset
        myBatchRS.ActiveConnection = myDad.myConnection
        Try
            myBatchRS.Open(myRecSQL)
            ' MoveFirst throws on an empty result; swallowing it lets the While loop see EOF and
            ' add no rows.
            Try
                myBatchRS.MoveFirst()
            Catch ex As Exception

            End Try

            While Not myBatchRS.EOF

                ' Column layout used elsewhere: 0 sequence, 1 batch number, 2 date, 3 time, 4
                ' colours, 5 parts, 6 cut, 7 remaining, 8 status, 9 missing flag, 10 user. The
                ' up/down buttons, order list, totals and printing all index these.
                lview = New ListViewItem(myBatchRS.Fields("BATCHSEQ").Value.ToString)
                lview.UseItemStyleForSubItems = False
                lview.SubItems.Add(myBatchRS.Fields("BATCHNO").Value.ToString)
                lview.SubItems.Add(myBatchRS.Fields("dDATE").Value.ToString)
                lview.SubItems.Add(myBatchRS.Fields("dTIME").Value.ToString)
                ' Builds one comma-separated string of every colour name used by the batch.
                ' COALESCE leaves the first name without a leading comma.
                Dim myColourSQL As String = "DECLARE @ColourList varchar(100) " & vbCrLf _
                    & "SELECT @ColourList = COALESCE(@ColourList + ', ', '') +  " & vbCrLf _
                    & "CAST(cNAME AS varchar(50)) " & vbCrLf _
                    & "FROM s3COLOURS " & vbCrLf _
                    & "WHERE SYSID IN (SELECT COLOUR from s3SAWLIST WHERE BATCHNO=" + CType(myBatchRS.Fields("BATCHNO").Value, Object).ToString + ") " & vbCrLf _
                    & "SELECT @ColourList"
                Dim myColourCommand As New OleDbCommand
                myColourCommand.Connection = myDad.myOleConnection
                myColourCommand.CommandText = myColourSQL


                ' The numeric COLOR field becomes the cell background as a packed ARGB integer. A
                ' Null there makes CInt throw, which ends filling at the outer Catch.
                lview.SubItems.Add(CStr(myColourCommand.ExecuteScalar), Color.Black, Color.FromArgb(CInt(myBatchRS.Fields("color").Value)), New Font(lview.Font, FontStyle.Bold))

                lview.SubItems.Add(myBatchRS.Fields("PARTS").Value.ToString)
                lview.SubItems.Add(myBatchRS.Fields("CUT").Value.ToString)
                ' myCut holds the remaining count here. For example, PARTS 20 and CUT 5 give 15,
                ' which is "Cutting"; CUT 0 gives 20, equal to PARTS, which is "Not Cut"; CUT 20
                ' gives 0, which is "Complete". A batch with 0 parts also shows Complete, because
                ' that test comes first.
                myCut = myBatchRS.Fields("PARTS").Value - myBatchRS.Fields("CUT").Value
                lview.SubItems.Add(myCut.ToString)

                If myCut = 0 Then
                    lview.SubItems.Add("Complete", Color.Black, Color.LightGreen, New Font(lview.Font, FontStyle.Bold))
                    lview.BackColor = Color.LightGreen

                ElseIf myCut = myBatchRS.Fields("PARTS").Value Then
                    lview.SubItems.Add("Not Cut", Color.Black, Color.LightCoral, New Font(lview.Font, FontStyle.Bold))
                    lview.BackColor = Color.LightCoral
                Else
                    lview.SubItems.Add("Cutting", Color.Black, Color.LightYellow, New Font(lview.Font, FontStyle.Bold))
                End If

                If myBatchRS.Fields("MISSING").Value = True Then
                    lview.SubItems.Add("Service/Missing", Color.Red, lbBatchShed.BackColor, New Font(lview.Font, FontStyle.Bold))

                Else
                    lview.SubItems.Add("Normal", Color.Blue, lbBatchShed.BackColor, New Font(lview.Font, FontStyle.Bold))
                End If
                lview.SubItems.Add(myBatchRS.Fields("USER").Value.ToString)
                ' Column 8 is the status. Rows that are not complete get every cell bold; complete
                ' rows are bold only in the cells added with an explicit font.
                If lview.SubItems(8).Text = "Complete" Then
                Else
                    For a = 0 To lview.SubItems.Count - 1
                        lview.SubItems(a).Font = New System.Drawing.Font(lview.Font, FontStyle.Bold)
                    Next
                End If
                lbBatchShed.Items.Add(lview)
                myBatchRS.MoveNext()
            End While
        Catch ex As Exception
            ' Rows added before the failure stay in the list, and the totals below are still
            ' summed from them.
            cMsgBoxOK("OK", "Error Contact support quote 0X9243573346", "Error Populating List", True, True)
        End Try

        ' Totals are summed from the visible text of columns 5 and 6 with Val, so empty or
        ' non-numeric text counts as 0. myCut is reused as the cut total.
        myTot = 0
        myCut = 0
        For Each lview In lbBatchShed.Items
            myTot = myTot + Val(lview.SubItems(5).Text)
            myCut = myCut + Val(lview.SubItems(6).Text)
        Next
        lTot.Text = "Total Parts : " + myTot.ToString
        lCut.Text = "Total Cut : " + myCut.ToString
        lRemain.Text = "Total Remain : " + (myTot - myCut).ToString
        ' Closing is guarded because a failed Open leaves the recordset closed.
        Try
            myBatchRS.Close()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The order matters: both machine lists must be filled before RefreshList reads the hidden id.
    ''' </summary>
    Public Sub FrmStart()
        batchToMachinesLoad()
        batchRefreshMachinesLoad()
        RefreshList()


    End Sub


    ''' <summary>
    ''' A click on any of the three radio buttons reloads the list with the current dates and saw.
    ''' </summary>
    Private Sub rbOne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbThree.Click, rbTwo.Click, rbOne.Click
        RefreshList()
    End Sub


    ''' <summary>
    ''' Moves the selected batch up by swapping its BATCHSEQ with the row above, across all its
    ''' s3SAWLIST rows. For example, with batch 120 at seq 7 and batch 118 above at seq 5, the first
    ''' update gives 120 seq 5 and the second gives 118 seq 7.
    ''' </summary>
    Private Sub btUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUp.Click
        Dim x As Short
        Dim mySQL, mySwapTemp, mySwapSequence As String
        Dim myCommand As OleDb.OleDbCommand

        'Verify that the current order is not the first
        If lbBatchShed.SelectedItems.Count > 0 Then


            ' Index 0 is the top row, which has nothing above it to swap with.
            If lbBatchShed.SelectedIndices(0) < 1 Then
                cMsgBoxOK("OK", "Can't move the top batch up!", "Error moving batch", True, True)
            Else

                x = lbBatchShed.SelectedIndices(0) - 1
                mySwapTemp = lbBatchShed.Items(x).SubItems(1).Text
                mySwapSequence = lbBatchShed.Items(x).SubItems(0).Text
                mySQL = "UPDATE s3SAWLIST SET BATCHSEQ=" + mySwapSequence + " WHERE BATCHNO=" + lbBatchShed.SelectedItems(0).SubItems(1).Text

                myCommand = New OleDb.OleDbCommand
                myCommand.Connection = myDad.myOleConnection
                myCommand.CommandText = mySQL
                myCommand.ExecuteScalar()

                mySQL = "UPDATE s3SAWLIST SET BATCHSEQ=" + lbBatchShed.SelectedItems(0).SubItems(0).Text + " WHERE BATCHNO=" + mySwapTemp
                myCommand.CommandText = mySQL

                myCommand.ExecuteScalar()
                RefreshList()
                ' After the refresh reorders by BATCHSEQ, the moved batch sits at index x, so that
                ' row is reselected.
                lbBatchShed.Items(x).Selected = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors btUp with the row below. With no selection, SelectedIndices(0) throws, and the Catch
    ''' shows the "could not be moved" message.
    ''' </summary>
    Private Sub btDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDown.Click
        Try

            Dim x As Short
            Dim mySQL, mySwapTemp, mySwapSequence As String
            Dim myCommand As OleDb.OleDbCommand

            'Verify that the current order is not the last
            If lbBatchShed.SelectedIndices(0) > lbBatchShed.Items.Count - 2 Then
                cMsgBoxOK("OK", "Can't move the bottom batch down!", "Error moving batch", True, True)
            Else

                x = lbBatchShed.SelectedIndices(0) + 1
                mySwapTemp = lbBatchShed.Items(x).SubItems(1).Text
                mySwapSequence = lbBatchShed.Items(x).SubItems(0).Text
                mySQL = "UPDATE s3SAWLIST SET BATCHSEQ=" + mySwapSequence + " WHERE BATCHNO=" + lbBatchShed.SelectedItems(0).SubItems(1).Text

                myCommand = New OleDb.OleDbCommand
                myCommand.Connection = myDad.myOleConnection
                myCommand.CommandText = mySQL
                myCommand.ExecuteScalar()

                mySQL = "UPDATE s3SAWLIST SET BATCHSEQ=" + lbBatchShed.SelectedItems(0).SubItems(0).Text + " WHERE BATCHNO=" + mySwapTemp
                myCommand.CommandText = mySQL

                myCommand.ExecuteScalar()
                RefreshList()
                lbBatchShed.Items(x).Selected = True

            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "The batch could not be moved.", "Error moving batch", True, True)
        End Try

    End Sub


    ''' <summary>
    ''' Same paired-list loading as batchRefreshMachinesLoad, for the target-saw picker used by
    ''' btMoveSaw.
    ''' </summary>
    Public Sub batchToMachinesLoad()
        cbSaw2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Dim myLoadSQL As String = ""
        Dim myLoadRS As New ADODB.Recordset
        Dim adapter As OleDbDataAdapter
        Dim dt As DataTable
        myLoadSQL = "SELECT sSYSMACHINES, sMNAME FROM agMACHINES ORDER BY sMNAME asc"
        myLoadRS.Open(myLoadSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
        adapter = New OleDbDataAdapter(myLoadSQL, myDad.myOleConnection)
        dt = New DataTable("Machines")
        adapter.Fill(dt)

        hiddenBatchtoMachineList.DataSource = dt
        hiddenBatchtoMachineList.DisplayMember = "sSYSMACHINES"
        If myLoadRS.RecordCount > 0 Then
            myLoadRS.MoveFirst()

            While Not myLoadRS.EOF
                cbSaw2.Properties.Items.Add(myLoadRS.Fields("sMNAME").Value)
                myLoadRS.MoveNext()
            End While

        End If
        myLoadRS.Close()
        cbSaw2.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Keeps the hidden target-saw id list on the same row as the visible name.
    ''' </summary>
    Private Sub cbSaw2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSaw2.SelectedIndexChanged
        hiddenBatchtoMachineList.SelectedIndex = cbSaw2.SelectedIndex

    End Sub
    ''' <summary>
    ''' Reassigns every s3SAWLIST row of the selected batch to the machine id in the hidden target
    ''' list. If that saw differs from the one being viewed, the batch drops out of the list after
    ''' the refresh.
    ''' </summary>
    Private Sub btMoveSaw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMoveSaw.Click
        Try
            Dim mySQL As String
            If lbBatchShed.SelectedItems.Count < 1 Then
                cMsgBoxOK("OK", "Select a batch", "Error moving batch", True, True)
            Else

                If cbSaw2.Text <> "" Then
                    mySQL = "UPDATE s3SAWLIST SET SAW=" + hiddenBatchtoMachineList.Text + " WHERE BATCHNO=" + lbBatchShed.SelectedItems(0).SubItems(1).Text

                    Dim myCommand As New OleDb.OleDbCommand
                    myCommand.Connection = myDad.myOleConnection
                    myCommand.CommandText = mySQL
                    myCommand.ExecuteScalar()
                    RefreshList()
                Else

                    cMsgBoxOK("OK", "Select a Saw from the drop down list first.", "Error moving batch", True, True)
                End If

            End If
        Catch ex As Exception
            cMsgBoxOK("OK", "The batch could not be moved to the selected saw.", "Error moving batch", True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Lists the orders in one batch with columns 0 order id, 1 colours, 2 parts and 3 units. PARTS
    ''' is that order's quantity in this batch. Units sums sQTY over the whole order's detail lines
    ''' whose stock type code is '1'.
    ''' </summary>
    Private Sub UpdateOrderBatch(ByVal sBatchNo As String)
        lvOrders.Items.Clear()
        Dim myBatchSQL = "SELECT DISTINCT a.orderid,a.batchno," & _
                         "(SELECT SUM(s3ORDERDETAIL.sQTY) " & _
                         "FROM s3ORDERDETAIL " & _
                         "INNER JOIN s3STOCKDESCRIPTION ON s3ORDERDETAIL.sITEM =s3STOCKDESCRIPTION.sSTOCKID " & _
                         "INNER JOIN s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID " & _
                         "WHERE s3STOCKTYPES.sTYPECODE='1' and s3ORDERDETAIL.sORDERID=a.ORDERID) AS [Units], " & _
                         "(SELECT sum(QTY) from s3ORDERBATCH where batchno=a.batchno and orderid=a.orderid) as PARTS " & _
                         "from s3ORDERBATCH a " & _
                         "where a.BATCHNO=" + sBatchNo
        Dim myBatchRS As New ADODB.Recordset()
        myBatchRS.ActiveConnection = myDad.myConnection
        Try

            myBatchRS.Open(myBatchSQL)
            ' An empty batch throws here. The order list stays cleared and the totals are set
            ' to 0.
            myBatchRS.MoveFirst()
            Dim lview As ListViewItem
            'gets information into the listview from the database
            While Not myBatchRS.EOF
                lview = New ListViewItem(myBatchRS.Fields("ORDERID").Value.ToString)
                Dim myColourSQL As String = "DECLARE @ColourList varchar(100) " & vbCrLf _
                   & "SELECT @ColourList = COALESCE(@ColourList + ', ', '') +  " & vbCrLf _
                   & "CAST(cNAME AS varchar(50)) " & vbCrLf _
                   & "FROM s3COLOURS " & vbCrLf _
                   & "WHERE SYSID IN (SELECT COLOUR from s3SAWLIST WHERE BATCHNO=" + CType(myBatchRS.Fields("BATCHNO").Value, Object).ToString + ") " & vbCrLf _
                   & "SELECT @ColourList"
                Dim myColourCommand As New OleDbCommand
                myColourCommand.Connection = myDad.myOleConnection
                myColourCommand.CommandText = myColourSQL
                ' The colour cell copies its background from column 4 of the selected batch row,
                ' so a selected batch row is required.
                lview.SubItems.Add(CStr(myColourCommand.ExecuteScalar), Color.Black, lbBatchShed.SelectedItems(0).SubItems(4).BackColor, New Font(lview.Font, FontStyle.Bold))
                lview.SubItems.Add(myBatchRS.Fields("PARTS").Value.ToString)
                ' A Null Units value prints as empty text, which Val counts as 0 in the totals
                ' below.
                lview.SubItems.Add(myBatchRS.Fields("UNITS").Value.ToString)
                lview.UseItemStyleForSubItems = False
                lvOrders.Items.Add(lview)
                myBatchRS.MoveNext()
            End While
            myBatchRS.Close()

            Dim myTot As Integer = 0
            Dim myCut As Integer = 0
            Dim lvWork As ListViewItem
            ' Parts total comes from column 2 and the units total from column 3. myCut holds the
            ' units here.
            For Each lvWork In lvOrders.Items
                myTot = myTot + Val(lvWork.SubItems(2).Text)
                myCut = myCut + Val(lvWork.SubItems(3).Text)
            Next
            tParts.Text = "Total Parts : " + myTot.ToString
            tunits.Text = "Total Units : " + myCut.ToString
        Catch ex As Exception
            ' The state is tested against the open bit, because the failure may have come from
            ' Open itself or after Close.
            If (myBatchRS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
                myBatchRS.Close()
            End If
            tParts.Text = "Total Parts : 0"
            tunits.Text = "Total Units : 0"
        End Try

    End Sub

    ''' <summary>
    ''' Clicking with nothing selected throws at SelectedItems(0); this is swallowed, and the order
    ''' list keeps its last contents.
    ''' </summary>
    Private Sub lbBatchShed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbBatchShed.Click
        Try
            UpdateOrderBatch(lbBatchShed.SelectedItems(0).SubItems(1).Text)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Pushes To forward so the range never inverts. The To handler that this fires finds its own
    ''' condition false, so the two handlers do not loop.
    ''' </summary>
    Private Sub dtFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFrom.ValueChanged
        If dtFrom.Value > dtTo.Value Then
            dtTo.Value = dtFrom.Value
        End If
    End Sub

    ''' <summary>
    ''' Pushes From back so that From never exceeds To.
    ''' </summary>
    Private Sub dtTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTo.ValueChanged
        If dtTo.Value < dtFrom.Value Then
            dtFrom.Value = dtTo.Value
        End If

    End Sub
    ''' <summary>
    ''' Takes its paper size from the default printer settings of an unshown PrintDialog and prints
    ''' portrait. Print raises PrintPage once per page, and the page fields must be reset by the
    ''' caller first.
    ''' </summary>
    Private Sub PrintBarCode(ByRef myDocName As String)
        Dim myDoc As New Printing.PrintDocument
        Dim myPrinterDialog As New PrintDialog

        myDoc.DocumentName = myDocName
        myDoc.DefaultPageSettings.PaperSize = myPrinterDialog.PrinterSettings.DefaultPageSettings.PaperSize
        myDoc.DefaultPageSettings.Landscape = False
        AddHandler myDoc.PrintPage, AddressOf PrintDocumentOnPrintPageFromDLL
        myDoc.Print()
    End Sub


    ''' <summary>
    ''' Draws a header and then up to 14 batch blocks, starting at myPrintStart. Each block advances
    ''' 1+4+4+4+2+4 = 19 mm. The header sits at 10 mm and the first barcode at 20 mm, so 14 blocks
    ''' end at 20 + 14 × 19 = 286 mm.
    ''' </summary>
    Private Sub PrintDocumentOnPrintPageFromDLL(ByVal sender As Object, ByVal ppea As Printing.PrintPageEventArgs)
        Dim gPrint As Graphics = ppea.Graphics
        Dim i As Short = 0
        gPrint.PageUnit = GraphicsUnit.Millimeter
        gPrint.PageScale = 1.0
        Dim myBold As New Font(lblFont.Font, FontStyle.Bold)
        Dim a, j As Short
        Dim MyPic As Imaging.Metafile
        Dim myBarcode As New IDAutomation.Windows.Forms.LinearBarCode.Barcode
        myBarcode.ShowText = False
        myBarcode.BarHeightCM = 1.5
        myBarcode.XDimensionMILS = 20
        myBarcode.RefreshImage()


        ' i is the last row index. The caller only prints when the list has rows.
        i = lbBatchShed.Items.Count - 1
        Dim myProd As String
        myProd = ""
        myProd = MachineRefreshDropdown.Text
        gPrint.DrawString("Batch Bar Codes - " + myProd + " - Date:" + Format(Now, "dd/MM/yyyy") + " - Page No." + myPrintPageNo.ToString, New Font("Tahoma", 14, FontStyle.Underline), Brushes.Black, 5, myPrintDown)
        myPrintDown = myPrintDown + 10
        Dim myOrdNo As Long
        a = i
        j = 0
        For a = myPrintStart To i
            myPrintOrderNo = lbBatchShed.Items(a).SubItems(1).Text
            ' Converting the batch-number text to a Long means the barcode encodes plain digits.
            myOrdNo = myPrintOrderNo

            myBarcode.DataToEncode = CStr(myOrdNo)
            myBarcode.RefreshPrinterDPI()
            MyPic = myBarcode.Picture
            gPrint.DrawImage(MyPic, 10, myPrintDown)
            myPrintDown = myPrintDown + 1
            gPrint.DrawString("Batch No: " + myOrdNo.ToString, myBold, Brushes.Black, 75, myPrintDown)
            myPrintDown = myPrintDown + 4
            gPrint.DrawString("Colour: " + lbBatchShed.Items(a).SubItems(4).Text, myBold, Brushes.Black, 75, myPrintDown)
            myPrintDown = myPrintDown + 4
            gPrint.DrawString("Parts: " + lbBatchShed.Items(a).SubItems(5).Text, myBold, Brushes.Black, 75, myPrintDown)
            myPrintDown = myPrintDown + 4
            gPrint.DrawString("Batch Date: " + lbBatchShed.Items(a).SubItems(2).Text, myBold, Brushes.Black, 75, myPrintDown)
            myPrintDown = myPrintDown + 2
            gPrint.DrawString("__________________________________________________________________________________", myBold, Brushes.Black, 10, myPrintDown)
            myPrintDown = myPrintDown + 4

            j = j + 1
            ' After the 14th block, and only if rows remain, the flag is set and the loop exits
            ' with a on the last printed row. For example, with 30 rows, page 1 prints 0–13, page
            ' 2 prints 14–27, and page 3 prints 28–29, which ends the loop normally.
            If j = 14 And a < i Then
                myPrintMorePages = True
                myPrintPageNo = myPrintPageNo + 1
                Exit For
            Else
                ppea.HasMorePages = False
            End If

        Next a


        If myPrintMorePages = True Then
            ppea.HasMorePages = True
            myPrintMorePages = False
            ' The next page starts after the last printed row, at the top position again.
            myPrintStart = a + 1
            myPrintDown = 10
        Else
            ' Once the last page is done, the page counter is reset for the next print run;
            ' Button1 resets the other fields.
            myPrintPageNo = 1
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If lbBatchShed.Items.Count > 0 Then
            ' A return of 1 is taken as Yes. All page-state fields are reset before printing so
            ' that a previous run cannot shift this one.
            If cMsgBox("Yes", "No", "Print Bar Codes for batches?", "Confirm Print", False, False) = 1 Then
                myPrintMode = "ALL"
                myPrintDown = 10
                myPrintStart = 0
                myPrintMorePages = False
                PrintBarCode("All Bar Codes")
            End If
        End If
    End Sub

    Private Sub rbOne_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOne.CheckedChanged

    End Sub

    Private Sub rbThree_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbThree.CheckedChanged

    End Sub


    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The button stays disabled during the reload and is re-enabled on both paths, including a
        ' machine-id conversion failure thrown from RefreshList.
        btnRefresh.Enabled = False
        Try
            RefreshList()
            btnRefresh.Enabled = True
        Catch ex As Exception
            btnRefresh.Enabled = True
        End Try
    End Sub

    Private Sub tbFindBatch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFindBatch.KeyDown
        'Detects enter key press to action search button click
        If tbFindBatch.Text = "" Then 'perform nothing
        ElseIf e.KeyCode = Keys.Enter Then 'perform action
            btnFindBatchNo.PerformClick()
        End If
    End Sub
    Private Sub tbFindBatch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbFindBatch.KeyPress
        ' When AllowNumber returns True, the keystroke is marked handled and so is discarded.
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub tbFindBatch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFindBatch.TextChanged

    End Sub

    Private Sub btnFindBatchNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindBatchNo.Click
        If tbFindBatch.Text = "" Then
            cMsgBoxOK("OK", "No Batch Number entered.", "Error", True, True)
        Else
            ' The batch-number filter replaces the date and saw filters entirely. Val then CLng
            ' turns "00123" into 123. It carries its own GROUP BY and ORDER BY because RefreshList
            ' uses it whole.
            Dim myWhereClause As String = "BATCHNO = " + CLng(Val(tbFindBatch.Text)).ToString + " group by batchno,batchseq ORDER BY BATCHSEQ"
            RefreshList(myWhereClause)
        End If
    End Sub

    ''' <summary>
    ''' Lists every batch holding a sales order. For example, batches 41 and 57 build "41,57,", and
    ''' Mid trims the trailing comma to "41,57". The keyset cursor makes RecordCount usable for the
    ''' found/not-found choice.
    ''' </summary>
    Private Sub btnFindOrdNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindOrdNo.Click
        Dim mySQL As String = ""
        Dim myRS As New ADODB.Recordset
        Dim foundBatches As String = ""

        If txtFindOrd.Text = "" Then
            cMsgBoxOK("OK", "No Sales Order Number entered.", "Error", True, True)
        Else

            mySQL = "SELECT DISTINCT BATCHNO FROM s3ORDERBATCH WHERE ORDERID=" + CLng(Val(txtFindOrd.Text)).ToString
            myRS.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If myRS.RecordCount > 0 Then
                While Not myRS.EOF
                    foundBatches = foundBatches + myRS.Fields("BATCHNO").Value.ToString + ","
                    myRS.MoveNext()
                End While
                foundBatches = Mid(foundBatches, 1, Len(foundBatches) - 1)
                cMsgBoxOK("Ok", "Order No SO" + txtFindOrd.Text + " was found in BATCH " + foundBatches, "Found", False, False)
            Else

                cMsgBoxOK("Ok", "Order No SO" + txtFindOrd.Text + " could not be found in any Batch.", "Not Found", False, False)
            End If
            myRS.Close()

        End If

    End Sub
    Private Sub txtFindOrd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindOrd.KeyDown
        ' Enter with text present runs the order search.
        If e.KeyCode = Keys.Enter Then
            If txtFindOrd.Text <> "" Then
                btnFindOrdNo.PerformClick()
            End If
        End If
    End Sub
    Private Sub txtFindOrd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindOrd.KeyPress
        ' Keystrokes that AllowNumber flags are discarded, as in the batch search box.
        If AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtFindOrd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindOrd.TextChanged

    End Sub
    Private Sub lbBatchShed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbBatchShed.SelectedIndexChanged

    End Sub


#Region "Automatics Here"
    ' ************** This stuff handles intellihelp ********************
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHelp As String
        Try
            ' Late-bound read of the hovered control's text. A sender without a text member throws
            ' and falls back to "Help".
            myHelp = sender.text
        Catch ex As Exception
            myHelp = "Help" 'Fill in with the default from the first tab.
        End Try

        If myHelp = "" Then
            myHelp = "Help" 'Fill in with the default from the first tab. (If no text in hover control)
        End If
        ' The form name, control name and text select the help shown for the hovered control.
        ShowHelp(Me.Name, sender.Name, myDad, myHelp, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and attaches hover help to every nested control, not just
    ''' top-level ones.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control
        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If
            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp

            Catch ex As Exception

            End Try

        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on Load alongside the skin handler, so hover help covers every control on the form.
        ItterateControls(Me)
    End Sub
#End Region

End Class
