' Loads a stock record into the form and shows any active alert for it. getRecord works out which
' stock ID to show: from the typed stock code, from the lowest master ID when nothing is entered,
' or from its argument. It then resets the screen and refreshes transactions, the code and
' description fields, the document count and the selected tab. checkAlert runs whenever the shown
' ID changes, displaying the record's alert text and letting the user turn the alert off in the
' database.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class frmStockRecordsNew
    Inherits System.Windows.Forms.Form

    Public Sub getRecord(Optional ByVal recID As Integer = 0)
        ' While a new item is being created, the user must confirm abandoning it first; a Cancel
        ' answer leaves the form untouched.
        If bNewItem = True Then
            If cMsgBox("View Next Item", "Create New Item", "Do you wish to cancel creating a new stock record?", "Cancel New Stock Record", False, False) = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                rbGrpNewItem.Visible = False
                bNewItem = False
            End If
        End If

        bLoading = True
        rbTextBulkCopy.Caption = ""
        splitContainer1.FixedPanel = SplitFixedPanel.None
        brBtnClear.PerformClick()
        frmStructure.xplodeBar.Value = 0
        btnUpdate.Enabled = True
        frmDetails.disAbleControls(True)

        Dim cmD As New OleDbCommand
        cmD.Connection = myDad.myOleConnection

        myRangesCollection.Clear()

        ' With no ID passed, the typed stock code is looked up; doubling single quotes keeps the
        ' code intact inside the SQL literal.
        If recID = 0 And txtStockCode.Text <> "" Then
            recID = CInt(GetID("SSTOCKID", "S3STOCKDESCRIPTION", "SOURCODE = '" & Replace(txtStockCode.Text, "'", "''") & "'", myDad))
            recordID = recID
            getTransGrid(recID, False)
        ElseIf txtStockCode.Text = "" And txtSDesc.Text = "" And recID = 0 Then
            ' With nothing typed and no ID, the lowest SYSID is taken, the navigation list is
            ' reset to that one entry, and the form reloads through a recursive call; a result of
            ' 0 switches to creating a new item instead.
            cmD.CommandText = "SELECT TOP(1) SYSID FROM S3STOCKMASTER ORDER BY SYSID"
            recordID = CInt(FixNullInt(cmD.ExecuteScalar))
            checkAlert(recordID)
            ReDim Preserve arRecords(0)
            arRecords(0) = recordID
            currStockIndex = 0
            If recordID > 0 Then
                getRecord(recordID)
            Else
                brBtnMenuNew.PerformClick()
                upDateTab("details", 0, False)
            End If
            Exit Sub
        End If
        popControls("")
        ' arRecords is searched with the ID as a string; a match makes that position current and
        ' enables Next if a later entry exists.
        Dim ind As Integer = Array.IndexOf(arRecords, recID.ToString)
        If ind > -1 Then
            currStockIndex = ind
            If currStockIndex + 1 < arRecords.Length Then
                btnNext.Enabled = True
            End If
        End If

        If recordID <> recID Then
            prevID = recordID
            recordID = recID
            checkAlert(recordID)
            getTransGrid(recID, False)
        End If

        If recID > 0 Then
            recordID = recID
            txtStockCode.Text = GetText("sOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & recID, myDad)
            txtSDesc.Text = GetText("sShortDESC", "S3STOCKDESCRIPTION", "SSTOCKID = " & recID, myDad)
            getScreenStatus(recID)
        End If

        frmDocuments.docCategory = "New Stock"
        frmDocuments.popDocGrid("")
        rbDocuments.Text = "Stock Documents(" & frmDocuments.grdDocsView.RowCount & ")"


        Select Case tcMain.SelectedTabPage.Name.ToString
            Case "tbDetails"
                upDateTab("details", recID, False)
            Case "tbRouting"
                upDateTab("routing", recID, False)
            Case "tbStructure"
                upDateTab("structure", recID, False)
            Case "tbColours"
                upDateTab("colours", recID, False)
            Case "tbRanges"
                upDateTab("ranges", recID, False)
            Case "tbBOM"
                upDateTab("bom", recID, False)
            Case "tbLevels"
                upDateTab("levels", recID, False)
            Case "tbCosting"
                upDateTab("costing", recID, False)
            Case "tbDocuments"
                upDateTab("documents", recID, False)
            Case "tbOrders"
                upDateTab("orders", recID, False)
            Case "tbStructure"
                upDateTab("structure", recID, False)
        End Select

        bLoading = False

    End Sub
    ''' <summary>
    ''' Compares only against the record currently shown; arRecords is not consulted.
    ''' </summary>
    Public Function inArray(ByVal recID As Integer) As Boolean
        If recID = recordID Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub checkAlert(ByRef stockID As Integer)
        Dim cmP As New OleDbCommand
        Dim alert As String = ""

        cmP.Connection = myDad.myOleConnection
        cmP.CommandText = "SELECT isNull(AlertText, '') as AlertText FROM S3STOCKDESCRIPTION WHERE enableAlert = 'TRUE' AND sSTOCKID = " & stockID
        ' With no enabled alert row the scalar is Nothing, which VB compares equal to "", so no
        ' message appears.
        alert = cmP.ExecuteScalar

        If alert <> "" Then
            ' A Cancel result clears enableAlert and unticks the details checkbox; a failed update
            ' is swallowed and leaves the checkbox unchanged.
            If cMsgBoxBig("OK", "Disable Alert", alert, "Stock Record Alert for " & GetText("SOURCODE", "S3STOCKDESCRIPTION", "SSTOCKID = " & stockID, myDad)) = MsgBoxResult.Cancel Then
                cmP.CommandText = "UPDATE S3STOCKDESCRIPTION SET enableAlert = 'FALSE' WHERE sSTOCKID = " & stockID
                Try
                    cmP.ExecuteScalar()
                    frmDetails.chAlert.Checked = False
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

End Class
