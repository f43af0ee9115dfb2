' Handles the shop-floor and link-order actions of the factory order form, fills the main order
' type list and wires hover help onto every control. Viewing on the shop floor first queries the
' current order's status and progress, then closes any open shop floor tab, reopens the list and
' points it at this order. Viewing a link order reloads this same form through
' ViewFactoryOrderDetail. On load, every nested control gets a MouseHover handler that passes the
' control's name and text to ShowHelp.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Math
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Partial Public Class frmFactOrders2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the shop floor view only when the query returns the order with a LIVE status and a
    ''' progress ordering from 4 to 12. A non-numeric lblOrderNo makes CLng throw, which the outer
    ''' Catch reports as a general error.
    ''' </summary>
    Private Sub btnViewSFOrd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewSFOrd.Click
        ' Only show the Order on the Shop Floor List when it is at Progress 4 to 12 and it is a LIVE Factory Order
        Dim ee As DevExpress.XtraNavBar.NavBarLinkEventArgs

        Dim j As Short = 0
        Dim rsMain As ADODB.Recordset
        Dim TMPMYSQL As String = ""
        rsMain = New ADODB.Recordset
        Try
            ' Check to see if this Order meets the required progress levels ----
            TMPMYSQL = "SELECT DISTINCT " & _
                        "s3ORDERS.SYSID AS ORDERNO, " & _
                        "s3ORDERPROGRESS.oORDER AS ORDPROG, " & _
                        "s3ORDERSTATUS.SYSID AS ORDSTATID, " & _
                        "s3ORDERPROGRESS.SYSID AS ORDPROGID " & _
                        "FROM s3ORDERS LEFT OUTER JOIN " & _
                        "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID LEFT OUTER JOIN " & _
                        "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID " & _
                        "WHERE (s3ORDERPROGRESS.oORDER >= 4) " & _
                        "AND (s3ORDERPROGRESS.oORDER <= 12) " & _
                        "AND (s3ORDERSTATUS.SYSID = " & cnstLIVEORDER & ")" & _
                        " AND (s3ORDERS.SYSID = " & CLng(lblOrderNo.Text) & ")"
            ' A keyset cursor gives an accurate RecordCount, which the next line relies on.
            rsMain.Open(TMPMYSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            If rsMain.RecordCount > 0 Then
                ' IF Shop floor list is OPEN then CLOSE it
                For j = 0 To mymum.xtcMain.TabPages.Count - 1
                    ' Tabs are matched by their string form, and any exception on one tab is
                    ' swallowed so the scan goes on.
                    Try ' WE ARE LOOKING FOR A MATCH OF A SAME NAME cause that tabpage to be dissposed of
                        If mymum.xtcMain.TabPages.Item(j).ToString = "TabPage: {Factory Orders Shop Floor}" Then
                            mymum.xtcMain.TabPages.Item(j).Dispose()
                        End If
                    Catch ex As Exception

                    End Try
                Next j
                ' The lines below work through mymum.myBrotherSF, so it must refer to the reopened
                ' shop floor list once this call returns.
                mymum.nbiFactOrdsSF_LinkClicked(sender, ee)
                mymum.myBrotherSF.txtFindOrder.Focus()

                ' SendKeys sends Enter to whichever control has focus, so the find box is focused
                ' and filled before the key is sent.
                mymum.myBrotherSF.txtFindOrder.Text = lblOrderNo.Text
                SendKeys.Send("{ENTER}")
                ' The order number, refresh timer, zero index and detail load are then set on the
                ' list directly.
                mymum.myBrotherSF.myOrderNo = CLng(lblOrderNo.Text)
                mymum.myBrotherSF.tRefreshItems.Enabled = True
                mymum.myBrotherSF.myFactOrdIndex = 0
                mymum.myBrotherSF.ViewFactoryOrderDetail(lblOrderNo.Text)
            Else
                s3GBCode.cMsgBoxOK("Ok", "This Factory Order cannot be viewed on the Shop Floor List as it's Progress does not meet the required Levels.", "Order Error", False, False)
            End If
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error trying to View the Shop Floor Factory Order.", "Error", False, False)
        Finally
            ' The recordset is closed only if it was opened, since a failure before or during Open
            ' leaves it closed.
            If rsMain.State = ADODB.ObjectStateEnum.adStateOpen Then rsMain.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The list is rebuilt on every drop-down, so it reflects the current table contents.
    ''' </summary>
    Private Sub cboxMainType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxMainType.DropDown
        PopMainOrdType(cboxMainType)
    End Sub
    ''' <summary>
    ''' Adds "ALL" and then each row's lDESC in recordset order; three rows give four items, with a
    ''' row's position equal to its item index minus one. With no rows, the list is left empty,
    ''' without "ALL".
    ''' </summary>
    Private Sub PopMainOrdType(ByRef myComboBox As ComboBox)
        Dim j As Short = 0
        Dim rsMain As ADODB.Recordset
        Dim TMPMYSQL As String
        Try
            TMPMYSQL = ""
            rsMain = New ADODB.Recordset
            j = 0
            TMPMYSQL = "SELECT * FROM " & "s3ORDERTYPELEVEL1"
            rsMain.Open(TMPMYSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockUnspecified)
            myComboBox.Items.Clear()
            If rsMain.RecordCount > 0 Then
                rsMain.MoveFirst()
                myComboBox.Items.Add("ALL")
                For j = 1 To rsMain.RecordCount
                    myComboBox.Items.Add(rsMain.Fields.Item("lDESC").Value)
                    rsMain.MoveNext()
                Next j
            End If
            rsMain.Close()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "There was an Error Populating the Main Order Types.", "Error", False, False)
        End Try
    End Sub
    ''' <summary>
    ''' Suppressing KeyDown and KeyPress stops typing, so a value can only be picked from the list.
    ''' </summary>
    Private Sub cboxMainType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboxMainType.KeyDown
        e.Handled = True
    End Sub

    Private Sub cboxMainType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboxMainType.KeyPress

        e.Handled = True
    End Sub

    ''' <summary>
    ''' Acts only when cMsgBox returns 1. Mid$ from position 3 drops the first two characters of the
    ''' link text, so "AB1234" loads order "1234".
    ''' </summary>
    Private Sub btnViewLinkOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLinkOrder.Click
        If txtLinkOrder.Text <> "" Then
            If s3GBCode.cMsgBox("Yes", "No", "This will close the current Factory Order you are viewing and Open a new one for Link Order No " & txtLinkOrder.Text & ". Continue with this?", "Please Confirm", False, False) = 1 Then
                Me.ViewFactoryOrderDetail(Mid$(txtLinkOrder.Text, 3, Len(txtLinkOrder.Text)))
            End If
        End If
    End Sub

    Private Sub txtFindOrder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindOrder.TextChanged
    End Sub

    Private Sub pbSig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSig.Click
    End Sub

    Private Sub cboxMainType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxMainType.SelectedIndexChanged
    End Sub

    Private Sub cboxOrdType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxOrdType.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' sender is an Object read through late binding, so a control without a text member falls back
    ''' to "Help", as does empty text.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim hSTR As String
        Try
            hSTR = sender.text
        Catch ex As Exception
            hSTR = "Help"
        End Try
        If hSTR = "" Then hSTR = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, hSTR, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses into child controls before hooking the parent's own handler, so controls at every
    ''' depth get DoHelp. Each run adds another handler.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim c As Control
        For Each c In ParentCont.Controls
            If c.Controls.Count > 0 Then
                ItterateControls(c)
            End If
            Try
                AddHandler c.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' The control tree is walked once on load, so controls added later get no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
