' Saves and resets the weekday cut-slot grid of this form and mirrors each slot into the s3CUTPLAN
' table. SaveSlot reads a slot's capacity and percentage boxes and the saw number from
' hiddenCutCapPlanList, deletes the matching row, then inserts a new one with the colour. KillSlot
' runs the same lookups but only deletes. ClearAll walks the Monday to Friday grid of six slots
' and resets every slot, capacity and percentage box. All three share pMain, and the two database
' methods share the loadin flag and the connection on myDad.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Math
Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmManuCutSched
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are keyed on day of week, slot number and saw number, and icol is stored as COLOUR.
    ''' </summary>
    Private Sub SaveSlot(ByVal iBox As String, ByVal icol As Long)
        'change the appropriate cutslot data
        'purge the cutdetails record, then rewrite the appropriate
        'cutplan record (if it exists)
        Dim DayOfWeek As Integer
        ' Nothing is written to the database while the shared loadin flag is True.
        If loadin = True Then
            Exit Sub
        End If
        ' This prefix test is case-sensitive, while the Select below upper-cases three characters,
        ' so "Mon" and "MON" give the same day but only "Mo" passes here.
        If Mid(iBox, 1, 2) <> "Mo" And Mid(iBox, 1, 2) <> "Tu" And Mid(iBox, 1, 2) <> "We" And Mid(iBox, 1, 2) <> "Th" And Mid(iBox, 1, 2) <> "Fr" Then
            Exit Sub
        End If

        Try
            'Get DOW 1=Mon, 2=Tue...5=fri
            Select Case Mid(iBox, 1, 3).ToUpper
                Case "MON" : DayOfWeek = 1
                Case "TUE" : DayOfWeek = 2
                Case "WED" : DayOfWeek = 3
                Case "THU" : DayOfWeek = 4
                Case "FRI" : DayOfWeek = 5
            End Select
            ' A non-numeric saw number makes CType throw, and the outer Catch shows the full
            ' exception text.
            Dim SawNO As Long = CType(hiddenCutCapPlanList.Text, Long)
            ' The slot number is the single fourth character, so "Wed3" gives DayOfWeek 3 and slot
            ' 3, and the capacity box searched for below is "tbWed3cap".
            Dim slotNo As Integer = CType(Mid(iBox, 4, 1), Integer)

            Dim partCap As Integer
            ' The search covers nested controls and takes the first match; if nothing is found,
            ' indexing (0) throws into the outer Catch before any SQL runs.
            Dim partCapArr As Array = pMain.Controls.Find("tb" + Trim(Mid(iBox, 1, 4)) + "cap", True)
            Dim dummy As String = partCapArr(0).text
            partCap = CType(dummy, Integer)

            Dim partPerc As Integer
            partCapArr = pMain.Controls.Find("tb" + Trim(Mid(iBox, 1, 4)) + "perc", True)
            dummy = partCapArr(0).text
            partPerc = CType(dummy, Integer)

            ' Deleting and then inserting replaces any existing rows for this day, slot and saw
            ' with a single fresh row.
            Dim mySQL As String = "DELETE FROM s3CUTPLAN WHERE DAYOFWEEK=" + DayOfWeek.ToString + " AND SLOTNO=" + slotNo.ToString + " AND SAWNO =" + SawNO.ToString
            Dim DelCommand As New OleDbCommand
            DelCommand.Connection = myDad.myOleConnection
            DelCommand.CommandText = mySQL

            Try
                ' ExecuteScalar is used here only to run the statement; a failure shows a message
                ' and execution still carries on to the insert.
                DelCommand.ExecuteScalar()
            Catch ex As Exception
                MsgBox("Error x1x368865x31 was generated in frmManuAddRoute", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error in SaveSlot Mod")
            End Try

            ' SYSID comes from s3GBCode.GetNewSeed using the same myDad object that supplies the
            ' connection.
            mySQL = "INSERT INTO s3CUTPLAN (SYSID,DAYOFWEEK,SLOTNO,PARTCAP,COLOUR,PARTCAPPERC,SAWNO) VALUES (" + s3GBCode.GetNewSeed(myDad).ToString + "," + DayOfWeek.ToString + "," + slotNo.ToString + "," + partCap.ToString + "," + icol.ToString + "," + partPerc.ToString + "," + SawNO.ToString + ")"
            DelCommand.CommandText = mySQL

            Try
                ' This insert runs even when the delete above failed.
                DelCommand.ExecuteScalar()
            Catch ex As Exception
                MsgBox("Error x4258x623 was generated in frmManuAddRoute", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error in SaveSlot Mod (2)")
            End Try
        Catch ex1 As Exception
            MsgBox(ex1.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Makes the same day, slot and saw lookups as SaveSlot, then only deletes the matching
    ''' s3CUTPLAN rows and inserts nothing.
    ''' </summary>
    Private Sub KillSlot(ByVal iBox As String)
        'change the appropriate cutslot data
        'purge the cutdetails record, then rewrite the appropriate
        'cutplan record (if it exists)

        ' NB not called once functionality changed to add colour
        Dim DayOfWeek As Integer

        If loadin = True Then
            Exit Sub
        End If

        If Mid(iBox, 1, 2) <> "Mo" And Mid(iBox, 1, 2) <> "Tu" And Mid(iBox, 1, 2) <> "We" And Mid(iBox, 1, 2) <> "Th" And Mid(iBox, 1, 2) <> "Fr" Then
            Exit Sub
        End If

        Try
            'Get DOW 1=Mon, 2=Tue...5=fri
            Select Case Mid(iBox, 1, 3).ToUpper
                Case "MON" : DayOfWeek = 1
                Case "TUE" : DayOfWeek = 2
                Case "WED" : DayOfWeek = 3
                Case "THU" : DayOfWeek = 4
                Case "FRI" : DayOfWeek = 5
            End Select
            Dim SawNO As Long = CType(hiddenCutCapPlanList.Text, Long)
            Dim slotNo As Integer = CType(Mid(iBox, 4, 1), Integer)

            Dim partCap As Integer
            Dim partCapArr As Array = pMain.Controls.Find("tb" + Trim(Mid(iBox, 1, 4)) + "cap", True)
            Dim dummy As String = partCapArr(0).text
            partCap = CType(dummy, Integer)
            Dim partPerc As Integer

            partCapArr = pMain.Controls.Find("tb" + Trim(Mid(iBox, 1, 4)) + "perc", True)
            dummy = partCapArr(0).text
            partPerc = CType(dummy, Integer)

            ' Any failure before this point, such as a missing box or bad number, skips the delete
            ' entirely.
            Dim mySQL As String = "DELETE FROM s3CUTPLAN WHERE DAYOFWEEK=" + DayOfWeek.ToString + " AND SLOTNO=" + slotNo.ToString + " AND SAWNO =" + SawNO.ToString
            Dim DelCommand As New OleDbCommand
            DelCommand.Connection = myDad.myOleConnection
            DelCommand.CommandText = mySQL

            Try
                DelCommand.ExecuteScalar()
            Catch ex As Exception
                MsgBox("Error x1x368865x31 was generated in frmManuAddRoute", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error in SaveSlot Mod")
            End Try
        Catch ex1 As Exception
            MsgBox(ex1.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Visits 3 × 6 × 5 = 90 boxes, ordered slot boxes first, then capacity, then percentage, for
    ''' slots 1 to 6 of Monday to Friday.
    ''' </summary>
    Private Sub ClearAll()
        'reset all box contents

        ' introduced dim to remove warnings
        Dim loop1, loop2, loop3 As Integer

        Dim iBox As String = ""
        Dim ctrlArr As Array

        ' The empty Catch means the first missing control silently ends the reset and leaves every
        ' later box unchanged.
        Try
            For loop3 = 1 To 3 ' can iterate 1,2,3 to cover Caps,Perc and slot
                For loop1 = 1 To 6
                    For loop2 = 1 To 5
                        Select Case loop2
                            Case 1 : iBox = "tbMon"
                            Case 2 : iBox = "tbTue"
                            Case 3 : iBox = "tbWed"
                            Case 4 : iBox = "tbThu"
                            Case 5 : iBox = "tbFri"
                        End Select
                        ' For example, loop3 = 2, loop1 = 4 and loop2 = 3 build "tbWed4Cap".
                        iBox += loop1.ToString

                        If loop3 = 1 Then
                            'slot
                        ElseIf loop3 = 2 Then
                            iBox += "Cap" 'capacity
                        ElseIf loop3 = 3 Then
                            iBox += "Perc" 'percentage
                        End If

                        ctrlArr = pMain.Controls.Find(iBox, True)
                        ' Characters 7 to 9 pick the box type, so "tbWed4Cap" gives "Cap",
                        ' "tbWed4Perc" gives "Per", and a slot box such as "tbWed4" gives an empty
                        ' string and falls to the Else branch.
                        If Mid(ctrlArr(0).name, 7, 3) = "Cap" Then
                            ctrlArr(0).text = "0"
                        ElseIf Mid(ctrlArr(0).name, 7, 3) = "Per" Then
                            ctrlArr(0).text = "0"
                            ' Percentage boxes are zeroed and also disabled.
                            ctrlArr(0).enabled = False
                        Else
                            ctrlArr(0).text = "Empty"
                            ctrlArr(0).backcolor = Color.Black
                            ' Each slot box shows "Empty" on black and is then passed to
                            ' brightnessCheck.
                            brightnessCheck(ctrlArr(0))
                        End If

                    Next loop2
                Next loop1
            Next loop3

        Catch ex As Exception
        End Try

    End Sub

End Class
