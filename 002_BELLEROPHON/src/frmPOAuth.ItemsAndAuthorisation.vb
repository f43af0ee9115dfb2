' Loads the line items of the purchase order selected in lviewPOList into lviewItems and shows the
' ordering buyer's limits, balances and remaining allowance. Ticking or unticking an item writes
' its authorisation, status and authoriser straight to s3POLINE, finding the row through
' arrITEMID. That array is built during loading, so list rows and array entries must stay in the
' same order. A one-shot Timer1 then recounts the ticks and selects one of three radio buttons
' (all, part or none authorised). Those buttons push the choice back onto every item and call
' UpdateMainPOAuth. Database writes happen only while myPOListFocus is False.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports ADODB
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmPOAuth
    Inherits System.Windows.Forms.Form

    'my variables

    Private Sub GetItemPODetails()
        ' Fills lviewItems with one row per s3POLINE record of the order numbered in the first
        ' column of the first selected lviewPOList row, and rebuilds arrITEMID so entry J holds
        ' the SYSID of list row J. It needs a selection, because SelectedItems(0) throws when
        ' nothing is selected.
        Dim myRs As New ADODB.Recordset
        Dim myIPAUTH As String
        Dim J As Integer
        Dim myItem As ListViewItem


        Dim mySQL As String = "SELECT POL.SYSID, POL.pCODE, POL.pQTY, POL.pDESC, POL.pOURCODE, POL.pNEWORREP, POL.pINTOREXT, "
        mySQL &= "POL.pVATABLE, POL.pECUSTNAME, POL.pECUSTREF,POL.pEJOBNO, POL.pIEMPNAME, "
        mySQL &= "SF.FORENAME AS FORENAME, SF.SURNAME AS SURNAME, POL.pIDEPT, POL.pIREF, "
        mySQL &= "POL.pVALUE, POL.pVAT, POL.pTOTAL, POL.pAUTH, POL.pADDEDBY, POL.pADDEDTIME, "
        mySQL &= "POL.pADDEDDATE, POL.pLASTUPDBY, POL.pLASTUPDTIME, POL.pLASTUPDDATE, "
        mySQL &= "POL.pAUTHBY, POL.pAUTHTIME, POL.pAUTHDATE "
        mySQL &= "FROM s3POLINE POL LEFT OUTER JOIN "
        ' The order number goes through CLng, so non-numeric text throws before any query runs;
        ' the LEFT OUTER JOIN keeps lines whose pIEMPNAME matches no staff SYSID.
        mySQL &= "s3STAFF SF ON POL.pIEMPNAME = SF.SYSID WHERE POL.pPONO=" & CLng(Me.lviewPOList.SelectedItems(0).SubItems(0).Text).ToString

        ' A keyset cursor is used so that RecordCount gives the real row count, which sizes the
        ' array and bounds the loop.
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        lviewItems.Clear()
        POItemHeadings()


        ' ReDim takes an upper bound, so this makes RecordCount + 1 slots and the last one is
        ' never filled; with zero records there is one empty slot and the loop does not run.
        ReDim arrITEMID(myRs.RecordCount)

        For J = 0 To myRs.RecordCount - 1
            arrITEMID(J).ITEMROW = J
            arrITEMID(J).SYSID = myRs.Fields("SYSID").Value

            ' pAUTH becomes the row's first column, and only the exact value "Y" leads to a ticked
            ' row below.
            myIPAUTH = myRs.Fields("pAUTH").Value
            myItem = New ListViewItem(myIPAUTH)
            myItem.SubItems.Add(myRs.Fields("pCODE").Value)
            myItem.SubItems.Add(myRs.Fields("pQTY").Value)
            myItem.SubItems.Add(myRs.Fields("pDESC").Value)
            myItem.SubItems.Add(myRs.Fields("pNEWORREP").Value)
            myItem.SubItems.Add(myRs.Fields("pINTOREXT").Value)
            myItem.SubItems.Add(Format(myRs.Fields("pVALUE").Value, "######,##0.00"))
            myItem.SubItems.Add(myRs.Fields("pVATABLE").Value)
            myItem.SubItems.Add(Format(myRs.Fields("pVAT").Value, "######,##0.00"))
            myItem.SubItems.Add(Format(myRs.Fields("pTOTAL").Value, "######,##0.00"))
            myItem.SubItems.Add(myRs.Fields("pOURCODE").Value)

            myItem.SubItems.Add(myRs.Fields("FORENAME").Value + " " + myRs.Fields("SURNAME").Value)
            myItem.SubItems.Add(myRs.Fields("pIDEPT").Value)
            myItem.SubItems.Add(myRs.Fields("pIREF").Value)
            myItem.SubItems.Add(myRs.Fields("pECUSTNAME").Value)
            myItem.SubItems.Add(myRs.Fields("pECUSTREF").Value)
            myItem.SubItems.Add(myRs.Fields("pEJOBNO").Value)
            myItem.SubItems.Add(myRs.Fields("pIEMPNAME").Value)

            myItem.SubItems.Add(myRs.Fields("pADDEDBY").Value)
            myItem.SubItems.Add(Format(myRs.Fields("pADDEDTIME").Value, "HH:mm"))
            myItem.SubItems.Add(Format(myRs.Fields("pADDEDDATE").Value, "dd/MM/yyyy"))
            myItem.SubItems.Add(myRs.Fields("pLASTUPDBY").Value)
            myItem.SubItems.Add(Format(myRs.Fields("pLASTUPDTIME").Value, "HH:mm"))
            myItem.SubItems.Add(Format(myRs.Fields("pLASTUPDDATE").Value, "dd/MM/yyyy"))

            ' Only the three authorisation fields are checked for DBNull; an unauthorised line
            ' gets empty text in those columns.
            If myRs.Fields("pAUTHBY").Value Is System.DBNull.Value Then
                myItem.SubItems.Add("")
            Else
                myItem.SubItems.Add(myRs.Fields("pAUTHBY").Value)
            End If
            If myRs.Fields("pAUTHTIME").Value Is System.DBNull.Value Then
                myItem.SubItems.Add("")
            Else
                myItem.SubItems.Add(Format(myRs.Fields("pAUTHTIME").Value, "HH:mm"))
            End If
            If myRs.Fields("pAUTHDATE").Value Is System.DBNull.Value Then
                myItem.SubItems.Add("")
            Else
                myItem.SubItems.Add(Format(myRs.Fields("pAUTHDATE").Value, "dd/MM/yyyy"))
            End If
            Me.lviewItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {myItem})
            ' The tick is set after the row is added, and a changed tick raises ItemCheck, which
            ' relabels column 0, starts Timer1 and, unless myPOListFocus is True, writes the line
            ' back to the database.
            If myIPAUTH = "Y" Then
                Me.lviewItems.Items(J).Checked = True
            Else
                Me.lviewItems.Items(J).Checked = False
            End If
            myRs.MoveNext()
        Next J
        myRs.Close()
    End Sub
    ''' <summary>
    ''' Shows figures for the buyer in myOrderedBy: credit limit and annual allowance, authorised
    ''' totals since myPeriodOneStartDate and within the current period, then the remaining
    ''' allowance overall and per remaining period.
    ''' </summary>
    Private Sub GetBuyersDetails()
        Dim myPAMT As Decimal
        Dim myBAMT As Decimal
        Dim myHeader As Long
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String
        mySQL = "SELECT TOP 1 s3PURCHASINGPOWER.CREDITLIMIT AS CLIMIT, s3PURCHASINGPOWER.ANNUALSPEND AS ASPEND "
        mySQL &= "FROM s3PURCHASINGPOWER LEFT OUTER JOIN "
        mySQL &= "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID LEFT OUTER JOIN "
        mySQL &= "s3POMAIN ON s3STAFF.USERid = s3POMAIN.pORDEREDBY "
        mySQL &= "WHERE s3POMAIN.pORDEREDBY=" & myOrderedBy.ToString
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        'Get the buyers credit limit and annual spend
        myHeader = myRs.RecordCount
        ' With no purchasing-power row the two limit labels keep their previous text, which the
        ' CDbl calls at the end then read.
        If myHeader > 0 Then
            myRs.MoveFirst()
            Me.lblBuyerLimit.Text = Format(myRs.Fields("CLIMIT").Value, "######,##0.00")
            Me.lblBuyerAnnAllow.Text = Format(myRs.Fields("ASPEND").Value, "######,##0.00")
        End If
        myRs.Close()

        'TOTALVALUE

        mySQL = "SELECT SUM(pTOTAL) as myBUYBAL FROM s3POMAIN "
        ' SQL binds AND tighter than OR, so this selects authorised orders dated on or after
        ' period one that the buyer either placed or authorised; dates are sent as MM/dd/yyyy
        ' text.
        mySQL &= "WHERE pAUTH='Y' AND pORDEREDBY=" & Me.myOrderedBy.ToString
        mySQL &= " AND pDATE>='" & Format(Me.myPeriodOneStartDate, "MM/dd/yyyy") & "'"
        mySQL &= " OR pAUTH='Y' AND pAUTHBY =" & Me.myOrderedBy.ToString
        mySQL &= " AND pDATE>='" & Format(Me.myPeriodOneStartDate, "MM/dd/yyyy") & "'"
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        'Get the buyers balance since start of period 1
        myBAMT = Nothing
        ' SUM over no matching rows returns NULL, which is shown as 0.00.
        If myRs.Fields("myBUYBAL").Value Is System.DBNull.Value Then
            Me.lblBuyerBal.Text = "0.00"
        Else
            Me.lblBuyerBal.Text = Format(myRs.Fields("myBUYBAL").Value, "######,##0.00")
            myBAMT = Format(myRs.Fields("myBUYBAL").Value, "######,##0.00")
        End If
        myRs.Close()

        ' The same two-branch filter as above, bounded by myPeriodStartDate and myPeriodEndDate
        ' inclusive.
        mySQL = "SELECT SUM(pTOTAL) as myPBAL FROM s3POMAIN WHERE pAUTH='Y' AND pORDEREDBY=" & Me.myOrderedBy.ToString
        mySQL &= " AND pDATE>='" & Format(Me.myPeriodStartDate, "MM/dd/yyyy") & "'"
        mySQL &= " AND pDATE<='" & Format(Me.myPeriodEndDate, "MM/dd/yyyy") & "'"
        mySQL &= " OR pAUTH='Y' AND pAUTHBY =" & Me.myOrderedBy.ToString
        mySQL &= " AND pDATE>='" & Format(Me.myPeriodStartDate, "MM/dd/yyyy") & "'"
        mySQL &= " AND pDATE<='" & Format(Me.myPeriodEndDate, "MM/dd/yyyy") & "'"

        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        'Get the buyers balance for current period
        myPAMT = Nothing
        If myRs.Fields("myPBAL").Value Is System.DBNull.Value Then
            Me.lblBuyerBalPeriod.Text = "0.00"
        Else
            Me.lblBuyerBalPeriod.Text = Format(myRs.Fields("myPBAL").Value, "######,##0.00")
            myPAMT = Format(myRs.Fields("myPBAL").Value, "######,##0.00")
        End If
        myRs.Close()

        ' Allowance per period is (annual allowance − balance since period one) ÷ periods left
        ' including the current one; e.g. 12,000.00, 3,000.00, 12 periods, period 4 gives 9,000 ÷
        ' 9 = 1,000.00. Values are read back from label text, so those labels must hold numeric
        ' text.
        Me.lblBuyersPAllow.Text = Format(((CDbl(Me.lblBuyerAnnAllow.Text) - CDbl(Me.lblBuyerBal.Text)) / (s3GBCode.myNoOfPeriods - (Me.myCurrentPeriod - 1))), "######,##0.00")
        Me.lblBuyersAvailSpend.Text = Format((CDbl(Me.lblBuyerAnnAllow.Text) - CDbl(Me.lblBuyerBal.Text)), "######,##0.00")
    End Sub

    Private Sub lviewPOList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.Click

    End Sub
    ''' <summary>
    ''' ItemCheck fires before the item's Checked property changes, so e.NewValue gives the new
    ''' state, and column 0 is set to Y or N to match it.
    ''' </summary>
    Private Sub lviewItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lviewItems.ItemCheck
        Dim myDate As Date
        Dim myTempCMD As String
        Dim myPAUTHBY As Integer
        Dim myPAUTHTIME As Date
        Dim pAUTH As String
        Dim pSTATUS As String
        'the slection of item is different to current value
        If e.NewValue = CheckState.Checked Then
            Me.lviewItems.Items(e.Index).SubItems(0).Text = "Y"
            pAUTH = "Y"
            pSTATUS = "AUT"
        Else
            Me.lviewItems.Items(e.Index).SubItems(0).Text = "N"
            pAUTH = "N"
            pSTATUS = "REQ"
        End If

        ' The recount is deferred to Timer1 because Checked still holds the old state during this
        ' event.
        Me.Timer1.Enabled = True

        'update the fields here
        If Me.myPOListFocus = False Then
            ' Unticking stores authoriser 0, time 00:00 and date 01/01/9999 rather than nulls;
            ' ticking stamps the current user and the current time.
            Dim myCMD As New OleDbCommand
            Dim myWork As frmBellerophon = Me.myDad
            If e.NewValue = CheckState.Unchecked Then
                myPAUTHBY = 0
                myPAUTHTIME = "00:00"
                myDate = "01/01/9999"
            Else
                myPAUTHBY = Me.myDad.UserId
                myPAUTHTIME = Now()
                myDate = Now()
            End If
            'This Routine updates the s3POLINE Table with Status
            Try
                myTempCMD = "UPDATE s3POLINE SET pAUTH = '" & pAUTH & "',"
                ' Str puts a leading space before a non-negative number, so the stored value looks
                ' like ' 0'.
                myTempCMD &= "pAUTHBY='" & Str(myPAUTHBY) & "',"
                myTempCMD &= "pAUTHTIME='" & Format(myPAUTHTIME, "HH:mm") & "',"
                myTempCMD &= "pAUTHDATE='" & Format(myDate, "MM/dd/yyyy") & "',"
                myTempCMD &= "pSTATUS='" & pSTATUS & "',"
                myTempCMD &= "pSTATUSDATE='" & Format(myDate, "MM/dd/yyyy HH:mm") & "' "
                ' e.Index picks the SYSID from arrITEMID, which is only right while the list keeps
                ' the load order. If the update fails, only a message appears: the tick stays
                ' while the database keeps its old value.
                myTempCMD &= "WHERE SYSID='" & Me.arrITEMID(e.Index).SYSID.ToString & "'"
                myCMD.CommandText = myTempCMD
                myCMD.Connection = myWork.myOleConnection
                myCMD.ExecuteScalar()
            Catch ex As Exception
                cMsgBoxOK("Ok", "Error Updating P.O. Item Authorisation.", "Error", False, False)
            End Try
            ' Each write here, and each radio-button change below, sets myTick back to 60.
            Me.myTick = 60
        End If

    End Sub

    ''' <summary>
    ''' Shows the total of the lines on the order in lblOrderNo that the current user authorised; a
    ''' NULL sum is shown as 0.00.
    ''' </summary>
    Private Sub CheckPOItemsUserLimit()
        Dim myRs As New ADODB.Recordset
        Dim mySQL As String
        mySQL = "SELECT SUM(pTOTAL) as myTOTAL FROM s3POLINE WHERE pPONO=" & CLng(Me.lblOrderNo.Text).ToString & " AND pAUTH='Y' "
        mySQL &= "AND pAUTHBY=" & Str(Me.myDad.UserId)
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset)
        'Get current balance of goods authorised by user
        If myRs.Fields("myTOTAL").Value Is System.DBNull.Value Then
            Me.lblAuthByUser.Text = "0.00"
        Else
            Me.lblAuthByUser.Text = Format(myRs.Fields("myTOTAL").Value, "######,##0.00")
        End If

    End Sub

    ''' <summary>
    ''' Counts ticked and unticked rows. Both counts non-zero selects rbPartAuth, only ticked
    ''' selects rbAuth, and only unticked selects rbNotAuth; e.g. 3 ticked and 1 unticked gives
    ''' rbPartAuth. An empty list changes no button.
    ''' </summary>
    Private Sub CheckPartAuth()
        Dim myNUM1 As Integer = 0
        Dim myNUM2 As Integer = 0
        Dim J As Integer
        For J = 0 To Me.lviewItems.Items.Count - 1
            If Me.lviewItems.Items(J).Checked = True Then
                myNUM1 = myNUM1 + 1
            End If
            If Me.lviewItems.Items(J).Checked = False Then
                myNUM2 = myNUM2 + 1
            End If
        Next J
        If myNUM1 <> 0 And myNUM2 <> 0 Then
            Me.rbPartAuth.Checked = True
        End If
        If myNUM1 > 0 And myNUM2 = 0 Then
            Me.rbAuth.Checked = True
        End If
        If myNUM2 > 0 And myNUM1 = 0 Then
            Me.rbNotAuth.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Each row whose tick changes raises ItemCheck, so each one is written to s3POLINE when writes
    ''' are allowed.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim J As Integer
        For J = 0 To Me.lviewItems.Items.Count - 1
            Me.lviewItems.Items(J).Checked = True
        Next J
        Me.rbAuth.Checked = True
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim J As Integer
        For J = 0 To Me.lviewItems.Items.Count - 1
            Me.lviewItems.Items(J).Checked = False
        Next J
        Me.rbNotAuth.Checked = True
    End Sub

    ''' <summary>
    ''' The two menu entries are disabled for an empty list.
    ''' </summary>
    Private Sub ItemMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemMenu.Popup
        If Me.lviewItems.Items().Count = 0 Then
            Me.MenuItem1.Enabled = False
            Me.MenuItem2.Enabled = False
        Else
            Me.MenuItem1.Enabled = True
            Me.MenuItem2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Several ItemCheck events before a tick lead to a single recount, because the timer switches
    ''' itself off after running.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        CheckPartAuth()
        Me.Timer1.Enabled = False
    End Sub


    ''' <summary>
    ''' Selecting rbAuth ticks every item through MenuItem1, then records the order-level choice
    ''' through UpdateMainPOAuth when writes are allowed.
    ''' </summary>
    Private Sub rbAuth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAuth.CheckedChanged

        If Me.rbAuth.Checked = True Then
            Me.MenuItem1.PerformClick()
            If Me.myPOListFocus = False Then
                Me.myTick = 60
                UpdateMainPOAuth()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Part authorisation changes no item ticks; it only records the order-level state.
    ''' </summary>
    Private Sub rbPartAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPartAuth.CheckedChanged
        If Me.rbPartAuth.Checked = True Then
            If Me.myPOListFocus = False Then
                Me.myTick = 60
                UpdateMainPOAuth()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors rbAuth: unticks every item through MenuItem2, then records the choice when writes
    ''' are allowed.
    ''' </summary>
    Private Sub rbNotAuth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNotAuth.CheckedChanged
        If Me.rbNotAuth.Checked = True Then
            Me.MenuItem2.PerformClick()
            If Me.myPOListFocus = False Then
                Me.myTick = 60
                UpdateMainPOAuth()
            End If
        End If
    End Sub

End Class
