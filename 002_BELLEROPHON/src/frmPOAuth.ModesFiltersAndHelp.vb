' Runs the purchase-order authorisation form. It switches between a read-only view mode and a
' timed edit mode, writes the chosen authorisation state back to s3POMAIN, filters the PO list,
' and shows hover help. Edit mode opens only after three checks in order (a PO is selected, the
' user is not on stop, the PO is not yet ordered) and only if the two typed characters match
' myPassChar1 and myPassChar2. The countdown kept in myTick returns the form to view mode, and the
' view-mode reset is shared by the button, the timeout and the credit-limit check. After an
' authorisation update, the list is reloaded for the date range before credit and buyer details
' are recalculated.
Imports ADODB
Imports System.Math
Partial Public Class frmPOAuth
    Inherits System.Windows.Forms.Form

    ' VARIABLES 
    Private Structure ITEMID
        Friend ITEMROW As Integer
        Friend SYSID As Long
    End Structure

    ' <summary>
    ' True if the list of POs has the focus (onechangedindex)
    ' </summary>
    ' <remarks></remarks>

    ' EVENTS
    Private Sub btnEditMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditMode.Click
        Dim myPOSearch As New Recordset
        Dim myMPOSearch As New Recordset
        Dim mySQL As String
        Dim myBlocked As Boolean = False
        ' myError gates each later stage, so once any check sets it, the remaining checks and the
        ' switch to edit mode are all skipped.
        Dim myError As Boolean = False
        If Me.lblOrderNo.Text = "" Then   ' Must have a PO selected
            myError = True
        End If
        ' check that the user is allowed to edit POs
        ' HR Details
        If myError = False Then
            ' Reads the current user's ONSTOP flag through their staff record; if no row comes
            ' back, the user is treated as not blocked.
            mySQL = "SELECT s3PURCHASINGPOWER.ONSTOP FROM s3PURCHASINGPOWER "
            mySQL += "LEFT OUTER JOIN "
            mySQL += "s3STAFF ON s3PURCHASINGPOWER.STAFFID = s3STAFF.STAFFID "
            mySQL += "WHERE s3STAFF.USERid ='" + Str(myDad.UserId) + "'"
            myMPOSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

            If myMPOSearch.RecordCount > 0 Then
                ' Only an exact "Y" blocks the user; any other stored value lets editing continue.
                If myMPOSearch.Fields("ONSTOP").Value = "Y" Then
                    myBlocked = True
                    myError = True
                End If
            End If
            If myBlocked = True Then
                cMsgBoxOK("OK", "Your account is On Stop. Please contact your Line Manager for further details", "Error")
            End If
            myMPOSearch.Close()
        End If

        If myError = False Then   ' must not have been ordered as well
            ' ISNULL turns an unset pORDERED into 'N', so a PO with no flag counts as not ordered;
            ' pPONO is compared unquoted, so the label must hold a plain number.
            mySQL = "SELECT ISNULL(pORDERED,'N') AS ORDERED,pORDEREDDATETIME FROM s3POMAIN WHERE pPONO=" + Me.lblOrderNo.Text
            myPOSearch.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic)
            If myPOSearch.RecordCount > 0 Then
                If myPOSearch.Fields("ORDERED").Value = "Y" Then
                    Dim alternateString As String = ""
                    ' Shows the order time as hours:minutes followed by a day-first date.
                    alternateString = Format(myPOSearch.Fields("pORDEREDDATETIME").Value, "HH:mm dd/MM/yyyy")
                    cMsgBoxOK("Ok", "You cannot change anything on this P.O. as it has been Ordered. Ordered at " + alternateString + ". Go to 'All P.O.s' section to mark the P.O. as Un-Ordered.", "Edit Error")
                    myError = True
                End If
            End If
            myPOSearch.Close()
        End If

        If myError = False Then
            ' With no item rows loaded, nothing happens and no message is shown.
            If Me.lviewItems.Items.Count > 0 Then
                If myPassChar1 = txtPass1.Text And myPassChar2 = txtPass2.Text Then
                    Me.tTimeOut.Enabled = True
                    ' The countdown starts at 60 ticks; tTimeOut_Tick takes one off per tick.
                    myTick = 60
                    Me.lblStatus.Text = "Edit Mode"
                    myEditMode = True
                    Me.lblStatus.ForeColor = Color.DarkGreen
                    Me.lblStatus.BackColor = Color.Honeydew
                    Me.btnEditMode.Enabled = False
                    Me.btnViewMode.Enabled = True
                    Me.lviewItems.Enabled = True
                    Me.lviewItems.BackColor = Color.Honeydew
                    Me.pAuth.BackColor = Color.Transparent

                    ' check value against credit limit
                    If myPOValue > myUserCreditLimit Then
                        ' Over the limit, the form is pushed straight back to view mode through
                        ' PerformClick, which also clears myEditMode.
                        Me.rbAuth.Enabled = False
                        Me.lviewItems.Enabled = False
                        Me.lviewItems.BackColor = Color.MistyRose

                        cMsgBoxOK("Ok", "Your credit limit is to low for you to authorise this P.O.", "Credit Limit to Low")
                        Me.btnViewMode.PerformClick()
                    End If
                    ' A PO value exactly equal to the credit limit still allows authorising.
                    If myPOValue <= myUserCreditLimit Then
                        Me.rbAuth.Enabled = True
                        Me.lviewItems.Enabled = True
                        Me.lviewItems.BackColor = Color.Honeydew
                    End If

                    ' Reads myEditMode after the credit check, so rbNotAuth stays disabled
                    ' whenever that check forced view mode.
                    Me.rbNotAuth.Enabled = myEditMode
                Else
                    cMsgBoxOK("OK", "The letters entered are not valid. Edit mode Aborted.", "Security Error")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every exit from edit mode runs this same reset: the button, the timeout at zero and the
    ''' credit-limit check all arrive here through PerformClick. It clears both typed characters
    ''' before GeneratePassChars runs.
    ''' </summary>
    Private Sub btnViewMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewMode.Click
        myEditMode = False
        Me.tTimeOut.Enabled = False
        Me.lblStatus.Text = "View Mode"
        Me.lblStatus.ForeColor = Color.Maroon
        Me.lblStatus.BackColor = Color.MistyRose
        Me.btnEditMode.Enabled = True
        Me.btnViewMode.Enabled = False
        Me.lviewItems.Enabled = False
        Me.lviewItems.BackColor = Color.MistyRose
        Me.pAuth.BackColor = Color.MistyRose
        Me.rbAuth.Enabled = False
        Me.rbNotAuth.Enabled = False
        Me.txtPass1.Text = ""
        Me.txtPass2.Text = ""
        GeneratePassChars()
    End Sub

    ''' <summary>
    ''' myPOListFocus follows whether the PO list holds keyboard focus, set on GotFocus and cleared
    ''' on LostFocus.
    ''' </summary>
    Private Sub lviewPOList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.GotFocus
        myPOListFocus = True
    End Sub
    Private Sub lviewPOList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.LostFocus
        myPOListFocus = False
    End Sub
    ''' <summary>
    ''' Maps the checked radio button to codes: Auth gives Y/AUT stamped with the user and Now;
    ''' NotAuth gives N/REQ and PartAuth gives P/REQ, both with user 0. If none is checked, myAuth
    ''' and myAuthStatus stay empty and both dates keep Date's default value.
    ''' </summary>
    Private Sub UpdateMainPOAuth()
        Dim myResult As String
        Dim myAuth As String = ""
        Dim myAuthDate As Date
        Dim myAuthTime As Date
        Dim myAuthBy As Integer
        Dim myAuthStatus As String = ""
        Dim myCommand As New OleDb.OleDbCommand

        Dim conn As frmBellerophon = myDad
        If Me.rbAuth.Checked = True Then
            myAuth = "Y"
            myAuthStatus = "AUT"
            myAuthBy = myDad.UserId
            myAuthTime = Now
            myAuthDate = Now
        End If
        If Me.rbNotAuth.Checked = True Then
            myAuth = "N"
            myAuthStatus = "REQ"
            myAuthBy = 0
            ' These strings convert to Date under the current culture; "01/01/9999" reads the same
            ' either way round, and "00:00" gives midnight.
            myAuthTime = "00:00"
            myAuthDate = "01/01/9999"
        End If
        If Me.rbPartAuth.Checked = True Then
            myAuth = "P"
            myAuthStatus = "REQ"
            myAuthBy = 0
            myAuthTime = "00:00"
            myAuthDate = "01/01/9999"
        End If

        Try
            myResult = "UPDATE s3POMAIN SET pAUTH = '" & myAuth & "',"
            ' Str puts a leading space before non-negative numbers, so user 42 is written as " 42"
            ' and 0 as " 0".
            myResult &= "pAUTHBY='" & Str(myAuthBy) & "',"
            myResult &= "pAUTHTIME='" & Format(myAuthTime, "HH:mm") & "',"
            ' pAUTHDATE is stored month-first, while the labels below show it day-first.
            ' pSTATUSDATE reuses the auth date with a time, for example "01/01/9999 00:00" when
            ' not authorised.
            myResult &= "pAUTHDATE='" & Format(myAuthDate, "MM/dd/yyyy") & "',"
            myResult &= "pSTATUS='" & myAuthStatus & "',"
            myResult &= "pSTATUSDATE='" & Format(myAuthDate, "MM/dd/yyyy HH:mm") & "' "
            myResult &= "WHERE pPONO='" & lblOrderNo.Text & "'"

            myCommand.CommandText = myResult
            myCommand.Connection = conn.myOleConnection
            ' ExecuteScalar only carries out the UPDATE here; its return value is not used.
            myCommand.ExecuteScalar()
        Catch ex As Exception
            ' A failed update is reported, and the label and refresh steps below are skipped.
            cMsgBoxOK("Ok", "Error Updating P.O. Main Authorisation.", "Error")
            Exit Sub
        End Try

        If myAuth = "Y" Then
            Dim myName As Recordset = New Recordset
            Dim myNameMatchSQL As String
            myNameMatchSQL = "SELECT FORENAME, SURNAME FROM s3STAFF WHERE USERID = '" & Str(myDad.UserId) & "'"
            myName.Open(myNameMatchSQL, myDad.myConnection, CursorTypeEnum.adOpenDynamic)

            ' The authoriser's name is looked up again from the staff record rather than taken
            ' from the form.
            lblAuthBy.Text = myName.Fields("FORENAME").Value + " " + myName.Fields("SURNAME").Value
            lblAuthTime.Text = Format(myAuthTime, "HH:mm")
            lblAuthDate.Text = Format(myAuthDate, "dd/MM/yyyy")
            myName.Close()
        Else
            lblAuthBy.Text = ""
            lblAuthTime.Text = ""
            lblAuthDate.Text = ""
        End If
        ' Each of Y, N and P reloads the list, then credit, then buyer details in that order; an
        ' empty myAuth skips all three.
        If myAuth = "Y" Then
            Me.btnRefresh.PerformClick()
            CalcCreditDetails()
            GetBuyersDetails()
        End If
        If myAuth = "N" Then
            Me.btnRefresh.PerformClick()
            CalcCreditDetails()
            GetBuyersDetails()
        End If
        If myAuth = "P" Then
            Me.btnRefresh.PerformClick()
            CalcCreditDetails()
            GetBuyersDetails()
        End If

    End Sub
    ''' <summary>
    ''' Worked run: from 60, the label reads "Edit Mode" down to 11, "Inactivity Timeout In 10"
    ''' through "…In 1", and at 0 the view-mode reset stops the timer and sets "View Mode". ltimer
    ''' always shows the raw count.
    ''' </summary>
    Private Sub tTimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tTimeOut.Tick
        myTick = myTick - 1
        If myTick <= 0 Then
            btnViewMode.PerformClick()
            Me.txtPass1.Text = ""
            Me.txtPass2.Text = ""
        End If
        If myTick > 0 And myTick <= 10 Then
            lblStatus.Text = "Inactivity Timeout In " + myTick.ToString
        End If
        If myTick > 10 Then
            lblStatus.Text = "Edit Mode"
        End If
        ltimer.Text = myTick

    End Sub

    Private Sub lviewPOList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewPOList.SelectedIndexChanged
        ' Details load only when a row is selected; clearing the selection leaves the previous
        ' PO's details on screen.
        If Me.lviewPOList.SelectedItems.Count > 0 Then
            GetMainPODetails()
            GetItemPODetails()
            GetBuyersDetails()
        End If
    End Sub
    Private Sub lviewItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lviewItems.SelectedIndexChanged

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Passes an inclusive pDATE range as the first PopPOList argument and an empty second one;
        ' formatting keeps only the month-first date, so the pickers' time of day is dropped.
        PopPOList("pDATE>='" & Format(Me.dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(Me.dtpTo.Value, "MM/dd/yyyy") & "'", "")
    End Sub

    Private Sub dtpFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFrom.KeyDown
        If e.KeyValue = Keys.Return Then
            PopPOList("pDATE>='" & Format(Me.dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(Me.dtpTo.Value, "MM/dd/yyyy") & "'", "")
        End If
    End Sub
    Private Sub dtpFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Keeps From no later than To by dragging To forward; dtpTo_ValueChanged does the reverse,
        ' so the range never inverts.
        If Me.dtpFrom.Value > Me.dtpTo.Value Then
            Me.dtpTo.Value = Me.dtpFrom.Value
        End If
    End Sub
    Private Sub dtpTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpTo.KeyDown
        If e.KeyValue = Keys.Return Then
            PopPOList("pDATE>='" & Format(Me.dtpFrom.Value, "MM/dd/yyyy") & "' AND pDATE<='" & Format(Me.dtpTo.Value, "MM/dd/yyyy") & "'", "")
        End If
    End Sub
    Private Sub dtpTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        If Me.dtpTo.Value < Me.dtpFrom.Value Then
            Me.dtpFrom.Value = Me.dtpTo.Value
        End If
    End Sub

    Private Sub txtFindPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFindPO.KeyDown
        ' Empty text is ignored before the key is even checked.
        If txtFindPO.Text = "" Then Exit Sub
        If e.KeyValue = Windows.Forms.Keys.Enter Then
            ' only plain digits may go into the filter
            If Not Me.txtFindPO.Text.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then Exit Sub
            ' A PO-number search leaves the date filter argument empty and puts the number in the
            ' second argument.
            PopPOList("", "pPONO=" & Me.txtFindPO.Text)
        End If
    End Sub
    Private Sub txtFindPO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFindPO.KeyPress
        ' Blocks every typed character that is not numeric, except backspace (code 8).
        ' Char.IsNumber also accepts non-ASCII numerals and pasted text bypasses this, which is
        ' why the Enter handler rechecks for 0-9.
        If Char.IsNumber(e.KeyChar) = False Then
            If Asc(e.KeyChar).ToString <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ' ==================== CODE COMMON TO ALL FORMS ==============================
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim myText As String
        Try
            ' sender is late-bound; a control without a Text property throws here and falls back
            ' to "Help", as does empty text.
            myText = sender.text
        Catch ex As Exception
            myText = "Help"
        End Try

        If myText = "" Then myText = "Help"
        ' The form name and the hovered control's name are passed so ShowHelp can pick the topic,
        ' with the control's text as the title.
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, myText, Nothing)

    End Sub
    ''' <summary>
    ''' Recurses into child controls before hooking the parent, so every control at every depth gets
    ''' DoHelp on MouseHover.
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
    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once at load, so controls added to the form afterwards get no hover help.
        ItterateControls(Me) ' add event handler to all object on form
    End Sub


End Class
