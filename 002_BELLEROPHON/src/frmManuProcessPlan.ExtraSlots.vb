' Builds and restores the extra per-day slot rows on the process plan form. LoadExtraSlots reads
' the stored slots for one day and passes each to AddExtraSlots with bLoad set. A new slot goes
' through AddExtraSlots with bLoad clear, which also records it in agCUTPLANEXTRASLOTS. Slots
' alternate between two columns through the shared bNextSlot flag, so where a slot lands depends
' on how many were placed before it.
Partial Public Class frmManuProcessPlan
  Inherits DevExpress.XtraEditors.XtraForm

  ''' <summary>
  ''' Each slot is a row of a name box, a percentage box and a capacity box, sized like the tbMon1
  ''' controls; with bLoad False the slot number comes from GetSlotNum, otherwise the caller's
  ''' iLoadSlotNum is used and nothing is written to the database.
  ''' </summary>
  Private Sub AddExtraSlots(ByVal iDay As Int16, ByVal myPanel As DevExpress.XtraEditors.PanelControl, ByVal myDay As String, ByVal bLoad As Boolean, ByVal iLoadSlotNum As Int16)
    Dim myTb = New DevExpress.XtraEditors.TextEdit

    Dim myTbPerc = New DevExpress.XtraEditors.TextEdit
    Dim myTbCap = New DevExpress.XtraEditors.TextEdit
    Dim myBT = New DevExpress.XtraEditors.SimpleButton
    Dim iLeft As Integer
    Dim iLeftPerc As Integer
    Dim iLeftCap As Integer
    Dim iTop As Integer = 0
    Dim iSlotNum As Int16 = 0

    If Not bLoad Then
      iSlotNum = GetSlotNum(iDay)
    Else
      iSlotNum = iLoadSlotNum
    End If

    ' bNextSlot flips on every call: False places the slot at the tbMon1 column and sets it True,
    ' True places it at the tbMon4 column and clears it.
    If bNextSlot Then
      iLeft = tbMon4.Left
      iLeftPerc = tbMon4Perc.Left
      iLeftCap = tbMon4Cap.Left

      bNextSlot = False

      iTop = GetYVal(iDay, True)


    Else
      iLeft = tbMon1.Left
      iLeftPerc = tbMon1Perc.Left
      iLeftCap = tbMon1Cap.Left
      iTop = GetYVal(iDay, False)
      bNextSlot = True
    End If

    ' Names follow tb + day + slot, so day Mon and slot 5 give tbMon5, tbMon5Perc, tbMon5Cap and
    ' button btMon5.
    myTb.Name = "tb" & myDay & iSlotNum.ToString
    myTb.Width = tbMon1.Width
    myTb.Text = "Empty"
    myTb.Tag = "1"
    myTb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
    myTb.Properties.ReadOnly = True
    myTb.AllowDrop = True
    AddHandler myTb.DragEnter, AddressOf TxtCol_DragEnter
    AddHandler myTb.DragDrop, AddressOf TxtCol_DragDrop
    AddHandler myTb.DragLeave, AddressOf TxtCol_DragLeave
    AddHandler myTb.MouseUp, AddressOf TxtCol_MouseUp
    AddHandler myTb.MouseDown, AddressOf TxtCol_MouseDown
    myTb.ContextMenuStrip = cmBlank
    myTb.Left = iLeft
    myTb.Top = iTop


    myTbPerc.Name = "tb" & myDay & iSlotNum.ToString & "Perc"
    myTbPerc.Width = tbMon1Perc.Width
    myTbPerc.Text = "0"
    myTbPerc.Tag = "2"
    myTbPerc.Left = iLeftPerc
    myTbPerc.Top = iTop

    myTbPerc.Enabled = False
    AddHandler myTbPerc.KeyPress, AddressOf TxtPerc_KeyPress


    myTbCap.Name = "tb" & myDay & iSlotNum.ToString & "Cap"
    myTbCap.Tag = ""
    myTbCap.Width = tbMon1Cap.Width
    myTbCap.Text = "0"
    myTbCap.Properties.ReadOnly = True
    myTbCap.Left = iLeftCap
    myTbCap.Top = iTop

    myBT.Name = "bt" & myDay & iSlotNum.ToString
    ' Day and slot are joined by a pipe, e.g. Mon|5, for btnRemoveSlots_Click to read.
    myBT.Tag = myDay & "|" & iSlotNum.ToString
    myBT.Width = 75
    myBT.Height = 20
    myBT.Text = "Remove Slots"
    myBT.Left = myTbCap.Left + myTbCap.Width + 5
    myBT.Top = iTop

    AddHandler myBT.Click, AddressOf btnRemoveSlots_Click

    myPanel.Controls.Add(myTb)
    myPanel.Controls.Add(myTbPerc)
    myPanel.Controls.Add(myTbCap)
    ' The remove button is added only after a tbMon4-column slot, so each pair of slots gets one
    ' button.
    If bNextSlot = False Then
      myPanel.Controls.Add(myBT)
    End If
    ' Only new slots are stored, keyed by a fresh GetNewSeed value plus the day and slot numbers.
    If bLoad = False Then
      Dim strTable As String = "agCUTPLANEXTRASLOTS"
      Dim strFields As String = "SYSCUTPLANEXTRASLOTS,iDAY,iSLOT"
      Dim strValues As String = s3GBCode.GetNewSeed(myDad).ToString & "," & iDay.ToString & "," & iSlotNum.ToString

      s3GBCode.InsertData(strTable, strFields, strValues, myDad)

    End If
  End Sub
  Private Sub LoadExtraSlots(ByVal iDay As Int16)
    Dim additionalSQL As String = ""

    Dim rsList As New ADODB.Recordset

    Dim iDays As Int16 = 0
    Dim myPanel As DevExpress.XtraEditors.PanelControl = Nothing
    Dim sDay As String = ""
    ' Ordering by iSLOT replays the slots in the order that drives the column alternation in
    ' AddExtraSlots.
    additionalSQL = "SELECT * FROM agCUTPLANEXTRASLOTS WHERE iDAY=" & iDay.ToString & " ORDER BY iSLOT"
    ' Cursor type 1 is a keyset cursor, which lets RecordCount report the rows checked below.
    rsList.Open(additionalSQL, myDad.myConnection, 1, -1)
    If rsList.RecordCount > 0 Then
      rsList.MoveFirst()
      Do While Not rsList.EOF
        iDays = CShort(rsList.Fields("iDAY").Value)
        ' Day numbers 1 to 7 pick the Mon to Sun extra panel and name prefix.
        Select Case iDays
          Case 1
            myPanel = pMonExtra
            sDay = "Mon"
          Case 2
            myPanel = pTueExtra
            sDay = "Tue"
          Case 3
            myPanel = pWedExtra
            sDay = "Wed"
          Case 4
            myPanel = pThuExtra
            sDay = "Thu"
          Case 5
            myPanel = pFriExtra
            sDay = "Fri"
          Case 6
            myPanel = pSatExtra
            sDay = "Sat"
          Case 7
            myPanel = pSunExtra
            sDay = "Sun"
        End Select
        ' bLoad True keeps AddExtraSlots from inserting the stored row again.
        AddExtraSlots(CShort(rsList.Fields("iDAY").Value), myPanel, sDay, True, CShort(rsList.Fields("iSLOT").Value))
        rsList.MoveNext()
      Loop
      rsList.Close()
    Else

      rsList.Close()

    End If

  End Sub
    Private Sub btnRefreshSlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSlots.Click

        RefreshMachineSlots()

    End Sub

    Private Sub tbWeekCap_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles tbWeekCap.KeyPress
        ' A key is discarded whenever s3GBCode.AllowNumber returns True for its character;
        ' tbWeeksToPull uses the same test.
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbWeeksToPull_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles tbWeeksToPull.KeyPress
        If s3GBCode.AllowNumber(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub


End Class
