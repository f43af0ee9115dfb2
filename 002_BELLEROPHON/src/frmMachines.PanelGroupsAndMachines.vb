' Builds the saw's "done" parts list, the remaining and completed part counts with a low-parts
' alert, and the machine group and machine pickers for this form. popGroupMenu fills GroupCombo
' and picks the default group. GroupCombo_EditValueChanged records the chosen group and its
' display type in globals, and once bGroups1 is set it calls loadMachines. globGroupdispType then
' decides rightPanel's query and whether column 9 shows. CalcRemain totals the QTY column that
' rightPanel fills in lvDone. Hidden list controls hold the database IDs for each visible combo,
' kept in step with it by index.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Localization
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.Utils
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.Runtime.InteropServices
Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm



    ''' <summary>
    ''' Rebuilds rows in lvDone from saw-list records with CUTstatus 3 for the current Saw, cut on
    ''' the date in lbDate.Tag or with no cut date. Rows come first by MISSING descending, then by
    ''' batch sequence, material, colour and the chosen dimension order. Rows are appended, so
    ''' lvDone is not cleared here.
    ''' </summary>
    Public Sub rightPanel()

        ' Column 9 carries the range name only in Range mode; width 0 hides it otherwise. The
        ' Catch covers a list with fewer than ten columns.
        If globGroupdispType = "Range" Then
            lvDone.Columns.Item(9).Width = 60
        Else
            Try
                lvDone.Columns.Item(9).Width = 0
            Catch ex As Exception

            End Try
        End If


        Dim lstItem As ListViewItem
        Dim myRec As ADODB.Recordset
        myRec = New ADODB.Recordset
        Dim sSQLcommand As String = ""
        ' The Colour and Range queries differ only in the range-name column and its outer join on
        ' RANGEID. Both end the ORDER BY with a comma that the gbSORT clause below completes.
        If globGroupdispType = "Colour" Then
            sSQLcommand = "SELECT s3SAWLIST.BATCHNO,s3SAWLIST.MISSING,s3SAWLIST.BATCHSEQ,s3COLOURS.SYSID as mCOL,s3COLOURS.cCOLOR, s3SAWLIST.SYSID as mSYSID,s3SAWLIST.CUTstatus,s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE,s3STOCKDESCRIPTION.sSTOCKID, s3MATERIALTYPE.sDESCRIPTION, s3SAWLIST.QTY AS QTY, s3STOCKSTRUCTURE.sX,  s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ,s3STOCKSTRUCTURE.sEDGE1,s3STOCKSTRUCTURE.sEDGE2,s3STOCKSTRUCTURE.sEDGE3,s3STOCKSTRUCTURE.sEDGE4 FROM" & _
            " s3COLOURS RIGHT OUTER JOIN s3SAWLIST ON s3COLOURS.SYSID = s3SAWLIST.COLOUR LEFT OUTER JOIN " & _
          " s3STOCKSTRUCTURE INNER JOIN s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN s3MATERIALTYPE ON " & _
            "s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID ON s3SAWLIST.PART = s3STOCKDESCRIPTION.sSTOCKID WHERE ((s3SAWLIST.CUTDATE='" & Format(lbDate.Tag, "yyyyMMdd") & "')OR (s3SAWLIST.CUTDATE is null)) AND " & _
             " s3SAWLIST.SAW=" & Saw.ToString & "  AND (s3SAWLIST.CUTstatus = 3) ORDER BY MISSING Desc, s3SAWLIST.BATCHSEQ, s3materialtype.sysid ,s3COLOURS.SYSID,"

        Else
            If globGroupdispType = "Range" Then
                sSQLcommand = "SELECT s3RANGES.rRANGENAME as 'Range' , s3SAWLIST.BATCHNO,s3SAWLIST.MISSING,s3SAWLIST.BATCHSEQ,s3COLOURS.SYSID as mCOL,s3COLOURS.cCOLOR, s3SAWLIST.SYSID as mSYSID,s3SAWLIST.CUTstatus,s3COLOURS.cNAME, s3STOCKDESCRIPTION.sOURCODE,s3STOCKDESCRIPTION.sSTOCKID, s3MATERIALTYPE.sDESCRIPTION, s3SAWLIST.QTY AS QTY, s3STOCKSTRUCTURE.sX,  s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ,s3STOCKSTRUCTURE.sEDGE1,s3STOCKSTRUCTURE.sEDGE2,s3STOCKSTRUCTURE.sEDGE3,s3STOCKSTRUCTURE.sEDGE4 FROM" & _
                "  s3RANGES RIGHT OUTER JOIN s3SAWLIST ON s3RANGES.SYSID = s3SAWLIST.RANGEID LEFT OUTER JOIN s3COLOURS ON s3SAWLIST.COLOUR = s3COLOURS.SYSID LEFT OUTER JOIN " & _
              "s3STOCKSTRUCTURE INNER JOIN s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN s3MATERIALTYPE ON " & _
                "s3STOCKSTRUCTURE.sMATERIALTYPE = s3MATERIALTYPE.SYSID ON s3SAWLIST.PART = s3STOCKDESCRIPTION.sSTOCKID WHERE ((s3SAWLIST.CUTDATE='" & Format(lbDate.Tag, "yyyyMMdd") & "')OR (s3SAWLIST.CUTDATE is null)) AND " & _
                 " s3SAWLIST.SAW=" & Saw.ToString & "  AND (s3SAWLIST.CUTstatus = 3) ORDER BY MISSING Desc, s3SAWLIST.BATCHSEQ, s3materialtype.sysid ,s3COLOURS.SYSID,"

            End If

        End If
        ' gbSORT names the leading dimension. For example "Y" orders by sY, then sX, then sZ, all
        ' largest first.
        If gbSORT = "X" Then
            sSQLcommand = sSQLcommand & " s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sZ DESC"
        End If
        If gbSORT = "Y" Then
            sSQLcommand = sSQLcommand & " s3STOCKSTRUCTURE.sY DESC, s3STOCKSTRUCTURE.sX DESC , s3STOCKSTRUCTURE.sZ DESC"
        End If
        If gbSORT = "Z" Then
            sSQLcommand = sSQLcommand & " s3STOCKSTRUCTURE.sZ DESC, s3STOCKSTRUCTURE.sY DESC , s3STOCKSTRUCTURE.sX DESC"
        End If
        Dim lvText As String = ""
        Dim lCount As Integer = 0
        Dim sCount As Int16 = 0

        myRec.Open(sSQLcommand, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        Try


            For i As Integer = 0 To myRec.RecordCount

            Next

            ' On an empty result MoveFirst raises an error, and the outer Catch then ends the
            ' method with no rows added.
            myRec.MoveFirst()
            While Not myRec.EOF

                lstItem = New ListViewItem
                Dim X, Z As Int16
                X = 0
                Z = 0
                ' X holds sx and Z holds sy. Either stays 0 when its field is null.
                If Not IsDBNull(myRec.Fields("sx").Value) Then X = myRec.Fields("sx").Value
                If Not IsDBNull(myRec.Fields("sy").Value) Then Z = myRec.Fields("sy").Value


                ' Each taped edge adds one tape thickness. Edges 2 and 4 widen the sy value and
                ' edges 1 and 3 the sx value. With sx 600 and tape on edges 1 and 3, column 4
                ' shows 600 plus twice cnstEdgeTapeThickness.
                If myRec.Fields("sEDGE2").Value.ToString = "True" Then
                    Z = Z + cnstEdgeTapeThickness
                End If
                If myRec.Fields("sEDGE4").Value.ToString = "True" Then
                    Z = Z + cnstEdgeTapeThickness
                End If
                If myRec.Fields("sEDGE1").Value.ToString = "True" Then
                    X = X + cnstEdgeTapeThickness
                End If
                If myRec.Fields("sEDGE3").Value.ToString = "True" Then
                    X = X + cnstEdgeTapeThickness
                End If

                ' Without this, the per-cell back colours set below would be ignored in favour of
                ' the item's style.
                lstItem.UseItemStyleForSubItems = False

                lstItem.SubItems(0).Text = myRec.Fields("cNAME").Value.ToString
                ' The Tag keeps the saw-list row SYSID so the row can be traced back to its
                ' record.
                lstItem.SubItems(0).Tag = myRec.Fields("mSYSID").Value

                lstItem.SubItems.Add("")
                lstItem.SubItems(1).Text = myRec.Fields("sOURCODE").Value.ToString
                lstItem.SubItems(1).Tag = myRec.Fields("sSTOCKID").Value.ToString
                ' Colour rows are outer-joined, so a null cCOLOR leaves the default back colour.
                If Not IsDBNull(myRec.Fields("cCOLOR").Value) Then lstItem.SubItems(0).BackColor = Color.FromArgb(myRec.Fields("cCOLOR").Value)
                lstItem.SubItems(0).ForeColor = Color.Black
                lstItem.SubItems.Add("")
                lstItem.SubItems(2).Text = myRec.Fields("sDESCRIPTION").Value.ToString

                lstItem.SubItems.Add("")
                lstItem.SubItems(3).Text = myRec.Fields("QTY").Value.ToString
                lstItem.SubItems(3).Tag = myRec.Fields("mCOL").Value.ToString

                lstItem.SubItems.Add("")
                lstItem.SubItems(4).Text = X.ToString

                ' Tags keep the raw sx and sy values. The Text shows the size with edge tape
                ' added.
                lstItem.SubItems(4).Tag = myRec.Fields("sx").Value

                lstItem.SubItems.Add("")
                lstItem.SubItems(5).Text = Z.ToString
                lstItem.SubItems(5).Tag = myRec.Fields("sy").Value

                lstItem.SubItems.Add("")
                lstItem.SubItems(6).Text = myRec.Fields("sz").Value.ToString

                lstItem.SubItems.Add("")
                lstItem.SubItems(7).Text = myRec.Fields("BATCHNO").Value.ToString

                lstItem.SubItems.Add("")
                lstItem.SubItems(8).Text = myRec.Fields("BATCHSEQ").Value.ToString
                ' Only Range mode adds a tenth cell, matching the column shown at the top of this
                ' method.
                If globGroupdispType = "Range" Then
                    lstItem.SubItems.Add("")
                    lstItem.SubItems(9).Text = myRec.Fields("Range").Value.ToString
                End If

                lstItem.SubItems(1).BackColor = Color.DarkGreen
                lstItem.SubItems(2).BackColor = Color.DarkGreen
                lstItem.SubItems(3).BackColor = Color.DarkGreen
                lstItem.SubItems(4).BackColor = Color.DarkGreen
                lstItem.SubItems(5).BackColor = Color.DarkGreen
                lstItem.SubItems(6).BackColor = Color.DarkGreen

                ' In Colour mode sub-item 9 does not exist, so this throws and the Catch skips it.
                Try
                    lstItem.SubItems(9).BackColor = Color.DarkGreen
                Catch ex As Exception

                End Try


                lvDone.Items.Add(lstItem)

                myRec.MoveNext()
                sCount = sCount + 1
            End While
        Catch ex As Exception

        End Try

        myRec.Close()
    End Sub

    ''' <summary>
    ''' Updates the remaining-parts label from the DETAIL table's QTY values and the completed-today
    ''' label from column 3 of lvDone. It may then send a one-time low-parts alert for the machine
    ''' in hiddenMachineList.
    ''' </summary>
    Private Sub CalcRemain()
        Dim lCut As Integer = 0
        Dim lRemain As Integer = 0


        ' Rows whose QTY fails to add are skipped.
        For y As Integer = 0 To myDataSet.Tables("DETAIL").Rows.Count - 1
            Try
                lRemain = lRemain + myDataSet.Tables("DETAIL").Rows(y).Item("QTY")
                Me.lRemain.Text = lRemain.ToString() + " parts remaining on list"
            Catch ex As Exception

            End Try
        Next
        Me.lRemain.Text = lRemain.ToString() + " parts remaining on list"

        Dim myitem As ListViewItem
        lCut = 0
        ' Column 3 holds the QTY written by rightPanel, so rightPanel must have filled lvDone
        ' first.
        For Each myitem In lvDone.Items

            lCut = lCut + CInt(myitem.SubItems(3).Text)

        Next

        Me.lCutToday.Text = lCut.ToString() + " Completed today"

        Dim myOleDbCommand As OleDbCommand
        Dim mySQLstring As String
        Dim myAlertFlag As Boolean
        Dim myOleDbCommand1 As OleDbCommand
        Dim mySQLstring1 As String
        Dim limit As Integer
        Dim myAlertLimit As Integer

        myOleDbCommand = New OleDbCommand
        mySQLstring = "Select salertflag from agmachines where ssysmachines  = ?"
        myOleDbCommand.Connection = myDad.myOleConnection
        myOleDbCommand.CommandText = mySQLstring
        myOleDbCommand.Parameters.AddWithValue("@ssysmachines", hiddenMachineList.Text)

        Try

            ' If the query fails, myAlertFlag stays False and no alert is considered.
            myAlertFlag = myOleDbCommand.ExecuteScalar

        Catch

        End Try

        If myAlertFlag = True Then

            ' Column 1 of machineArray marks a machine already alerted. A non-zero mark stops any
            ' repeat alert for that machine.
            For i As Int16 = 0 To arrayCount - 1
                If machineArray(i, 0) = CDbl(hiddenMachineList.Text) Then
                    If machineArray(i, 1) <> 0 Then
                        Exit Sub
                    End If
                End If

            Next

            myOleDbCommand1 = New OleDbCommand
            mySQLstring1 = "Select sALERTLIMIT from agmachines where ssysmachines  = ?"
            myOleDbCommand1.Connection = myDad.myOleConnection
            myOleDbCommand1.CommandText = mySQLstring1
            myOleDbCommand1.Parameters.AddWithValue("@ssysmachines", hiddenMachineList.Text)

            Try


                ' If this fails, the limit stays 0, so an alert follows only when nothing remains.
                myAlertLimit = myOleDbCommand1.ExecuteScalar


            Catch

            End Try

            ' With a limit of 20 and 15 parts remaining, the alert goes out. With 21 remaining,
            ' nothing happens.
            If lRemain <= myAlertLimit Then

                Dim myOleDbCommand2 As OleDbCommand
                Dim mySQLstring2 As String
                Dim myAlertType As Integer

                myOleDbCommand2 = New OleDbCommand
                mySQLstring2 = "select sysid from s3systemalerts where sALERTCODE = 'LOWSAW'"
                myOleDbCommand2.Connection = myDad.myOleConnection
                myOleDbCommand2.CommandText = mySQLstring2

                Try


                    myAlertType = myOleDbCommand2.ExecuteScalar

                Catch

                End Try

                Try
                    Dim myRec As ADODB.Recordset = New ADODB.Recordset
                    Dim sSQLcommand As String
                    ' Looks up every user subscribed to the LOWSAW alert type. If no user is
                    ' found, the machine is not marked and the check runs again on the next call.
                    sSQLcommand = "select suserid from s3useralerts where salerttype = '" & myAlertType.ToString & "'"

                    myRec.ActiveConnection = myDad.myConnection

                    myRec.Open(sSQLcommand)

                    If Not myRec.EOF Then myRec.MoveFirst()

                    While Not myRec.EOF

                        s3GBCode.SystemALERT(myDad, myRec.Fields("suserid").Value, "There are " & lRemain.ToString & " parts left to be processed on " & machineDropDown.Text & " (Group: " & GroupCombo.Text & ") ")
                        ' Marking the machine here makes later calls leave at the check above
                        ' instead of alerting again.
                        For i As Int16 = 0 To arrayCount - 1
                            If machineArray(i, 0) = CDbl(hiddenMachineList.Text) Then
                                machineArray(i, 1) = 1
                            End If
                        Next

                        myRec.MoveNext()

                    End While

                    myRec.Close()
                Catch

                End Try

            End If

        End If


    End Sub

    ''' <summary>
    ''' Fills GroupCombo with group names and binds one DataTable of the same query to the hidden ID
    ''' and default-flag lists, so the same index means the same group in all three. It then selects
    ''' the default group and reads its display type.
    ''' </summary>
    Public Sub popGroupMenu()
        GroupCombo.Properties.Items.Clear()

        GroupCombo.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

        Dim sSQLcommand As String = ""
        Dim myRec As ADODB.Recordset
        myRec = New ADODB.Recordset
        sSQLcommand = "SELECT sSYSMACHINEGROUPS, sGROUPNAME as 'Machine Group', sDEFAULTGROUP "
        sSQLcommand = sSQLcommand & "  FROM agMACHINEGROUPS   ORDER BY sGROUPNAME DESC "
        myRec.Open(sSQLcommand, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        ' The same query text and sort order keep the DataTable rows aligned with the combo items.
        Dim Adapter As OleDbDataAdapter = New OleDbDataAdapter(sSQLcommand, myDad.myOleConnection)
        Dim DS As DataTable = New DataTable("Groups")

        Adapter.Fill(DS)

        Me.HiddenGroupIDlist.DataSource = DS
        Me.HiddenGroupIDlist.DisplayMember = "sSYSMACHINEGROUPS"
        Me.HiddenGroupDefault.DataSource = DS
        Me.HiddenGroupDefault.DisplayMember = "sDEFAULTGROUP"

        If myRec.RecordCount > 0 Then
            myRec.MoveFirst()
            While Not myRec.EOF
                GroupCombo.Properties.Items.Add(myRec.Fields("Machine Group").Value)
                myRec.MoveNext()
            End While
        End If

        myRec.Close()
        ' Each SelectedIndex change raises GroupCombo_EditValueChanged, which moves
        ' HiddenGroupIDlist. HiddenGroupDefault shares that DataTable, so its text follows to the
        ' same row. The scan stops at the first group flagged True.
        For i As Int16 = 0 To GroupCombo.Properties.Items.Count - 1
            GroupCombo.SelectedIndex = i
            If HiddenGroupDefault.Text = "True" Then
                GlobGroupName = GroupCombo.Text
                GlobGroupNumber = HiddenGroupIDlist.Text
                Exit For

            End If
        Next
        ' bGroups1 is set only after the scan, so while it was False the handler skips
        ' loadMachines for each group stepped through.
        bGroups1 = True
        GroupCombo.Text = GlobGroupName

        Dim myOleDbCommand2 As OleDbCommand
        Dim mySQLstring2 As String

        myOleDbCommand2 = New OleDbCommand
        mySQLstring2 = "select sDISPTYPE from agmachinegroups where ssysmachinegroups = ?"
        myOleDbCommand2.Connection = myDad.myOleConnection
        myOleDbCommand2.CommandText = mySQLstring2
        myOleDbCommand2.Parameters.AddWithValue("@ssysmachinegroups", Me.HiddenGroupIDlist.Text)

        Try


            ' Any query error falls back to Colour mode, which hides the range column in
            ' rightPanel.
            globGroupdispType = myOleDbCommand2.ExecuteScalar


        Catch ex As Exception
            globGroupdispType = "Colour"

        End Try

    End Sub

    ''' <summary>
    ''' Keeps HiddenGroupIDlist on the same index as the combo, stores the group name and ID
    ''' globally, and refreshes the display type with a Colour fallback.
    ''' </summary>
    Private Sub GroupCombo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCombo.EditValueChanged
        Me.HiddenGroupIDlist.SelectedIndex = Me.GroupCombo.SelectedIndex
        GlobGroupName = GroupCombo.Text
        GlobGroupNumber = Me.HiddenGroupIDlist.Text
        Dim myOleDbCommand2 As OleDbCommand
        Dim mySQLstring2 As String

        myOleDbCommand2 = New OleDbCommand
        mySQLstring2 = "select sDISPTYPE from agmachinegroups where ssysmachinegroups = ?"
        myOleDbCommand2.Connection = myDad.myOleConnection
        myOleDbCommand2.CommandText = mySQLstring2
        myOleDbCommand2.Parameters.AddWithValue("@ssysmachinegroups", Me.HiddenGroupIDlist.Text)

        Try


            globGroupdispType = myOleDbCommand2.ExecuteScalar


        Catch ex As Exception
            globGroupdispType = "Colour"

        End Try
        ' Machines are reloaded only after popGroupMenu has finished its first default-group scan.
        If bGroups1 = True Then
            loadMachines()

        Else

        End If
    End Sub
    ''' <summary>
    ''' Lists the machines of the group selected in HiddenGroupIDlist by name in machineDropDown. A
    ''' DataTable of the same query is bound to hiddenMachineList, so each name's index matches its
    ''' machine ID.
    ''' </summary>
    Public Sub loadMachines()
        machineDropDown.Properties.Items.Clear()

        machineDropDown.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor

        Dim sSQLcommand As String = ""
        Dim myRec As ADODB.Recordset
        myRec = New ADODB.Recordset
        ' Single quotes in the group ID are doubled so the value stays inside the SQL string
        ' literal.
        sSQLcommand = "SELECT sSYSMACHINES, sMNAME FROM agMACHINES where sGROUPID ='" & Replace(Me.HiddenGroupIDlist.Text, "'", "''") & "'  ORDER BY sMNAME asc"
        myRec.Open(sSQLcommand, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

        Dim Adapter As OleDbDataAdapter = New OleDbDataAdapter(sSQLcommand, myDad.myOleConnection)
        Dim DS As DataTable = New DataTable("Machines")

        Adapter.Fill(DS)

        Me.hiddenMachineList.DataSource = DS
        Me.hiddenMachineList.DisplayMember = "sSYSMACHINES"

        If myRec.RecordCount > 0 Then
            myRec.MoveFirst()
            While Not myRec.EOF
                machineDropDown.Properties.Items.Add(myRec.Fields("sMNAME").Value)
                myRec.MoveNext()
            End While
        End If

        myRec.Close()
        ' Selects the first machine by name, which puts hiddenMachineList on that machine's ID as
        ' used by CalcRemain.
        machineDropDown.SelectedIndex = 0


    End Sub

End Class
