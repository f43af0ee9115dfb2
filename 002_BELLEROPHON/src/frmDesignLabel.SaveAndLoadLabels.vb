' Saves and restores the layout of a label design drawn on pnlLabel, and builds a filter string
' from the parameter grid. On save, saveLabelObjects deletes the label's stored elements and
' reinserts one AGSTOCKLABEL row per control on the panel, then reloads through loadLabel. On
' load, loadLabel turns each stored row back into a read-only TextEdit, a Label or a barcode
' PictureBox, wires its mouse and key handlers, and restores the panel size. The Tag values
' "TextBox", "Label" and the barcode name are how save tells the element kinds apart. A left click
' on a loaded Label swaps it for a TextEdit tagged "Label".
Imports System.Data.OleDb
Imports IDAutomation.Windows.Forms.LinearBarCode
Imports DevExpress
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Data
Imports DevExpress.XtraGrid.Columns
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic
Imports System.Math

Partial Public Class frmDesignLabel
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Joins the parameter grid rows into "name = value AND ..." using column 3 as the name and
    ''' column 1 as the value. Rows (SKU, A'1) and (QTY, 5) give "SKU = 'A''1' AND QTY = 5". An
    ''' empty grid gives "".
    ''' </summary>
    Public Function getParameterVals() As String
        Dim sGrandString As String = ""
        Dim myRow As DataRow

        For mmm = 0 To grdViewParams.RowCount - 1
            myRow = grdViewParams.GetDataRow(mmm)
            sGrandString &= myRow(3) & " = "
            ' Non-numeric values are quoted, and each single quote inside them is doubled so the
            ' literal stays intact.
            If Not IsNumeric(myRow(1).ToString) Then
                sGrandString &= "'" & Replace(myRow(1).ToString, "'", "''") & "' AND "
            Else
                sGrandString &= myRow(1) & " AND "
            End If
        Next
        If sGrandString <> "" Then
            ' Drops the trailing " AND ", which is five characters long.
            sGrandString = sGrandString.Substring(0, sGrandString.Length - 5)
        End If

        Return sGrandString

    End Function

    ''' <summary>
    ''' The delete runs at once, before the Try. If the later batch fails, the label's old elements
    ''' are already gone.
    ''' </summary>
    Public Sub saveLabelObjects(ByVal labelID As Integer)

        Dim cmdDelete As OleDbCommand = New OleDbCommand

        cmdDelete.Connection = myDAD.myOleConnection


        Dim strComm As String = "DELETE FROM AGSTOCKLABEL WHERE SYSLABELTABLES = " & labelID & ";"


        cmdDelete.CommandText = strComm
        cmdDelete.ExecuteScalar()

        Dim myStringArr(2) As String
        Dim fieldName As String = ""
        Dim tabName As String = ""
        Dim bLabel As Boolean = False
        Dim bBarCode As Boolean = False
        Dim BCID As Integer = 0
        ' The insert batch is appended to the DELETE text, so the final command runs that delete
        ' again before the inserts.
        If labelID > 0 Then
            For i = 0 To pnlLabel.Controls.Count - 1
                Dim currField
                currField = pnlLabel.Controls(i)
                ' Reset per control so only barcodes carry a formula ID. The flags and names
                ' declared outside the loop are reassigned by each matched case.
                BCID = 0
                Dim bBold As Boolean = False
                Dim bIT As Boolean = False
                Dim bUl As Boolean = False
                Dim sType As String = currField.GetType.ToString
                Dim mytype As String = currField.gettype.ToString
                Select Case mytype
                    Case "DevExpress.XtraEditors.TextEdit"
                        ' A tag of "Label" marks static text, including a Label that
                        ' myLabel_MouseDown turned into a TextEdit. Its text is stored as both
                        ' table and field name.
                        If currField.tag.ToString = "Label" Then
                            fieldName = currField.text.ToString
                            tabName = fieldName
                            bLabel = True
                            bBarCode = False
                            bBold = currField.font.bold
                            bIT = currField.font.italic
                            bUl = currField.font.Underline
                        Else
                            fieldName = currField.text.ToString
                            ' Field boxes expect text in Table.Field form. The part before the dot
                            ' becomes the table name and the part after it the field name.
                            myStringArr = fieldName.Split(".")
                            fieldName = myStringArr(1)
                            tabName = myStringArr(0)
                            bBarCode = False
                            bLabel = False
                            bBold = currField.font.bold
                            bIT = currField.font.italic
                            bUl = currField.font.Underline
                        End If
                    Case "System.Windows.Forms.PictureBox"
                        ' Looks up the barcode formula ID by the barcode name kept in the tag.
                        ' FixNullInt turns a missing match into an integer value.
                        BCID = s3GBCode.FixNullInt(s3GBCode.GetID("SYSSTOCKLABELBARCODE", "AGSTOCKLABELBARCODE", "SBCNAME = '" & Replace(currField.TAG, "'", "''") & "'", myDAD))
                        fieldName = currField.tag
                        myStringArr = fieldName.Split(".")
                        fieldName = fieldName
                        tabName = fieldName
                        ' Barcodes store the tag as both table and field name. loadLabel reads it
                        ' back from sTabName to rebuild the image. Their font flags stay False.
                        bBarCode = True
                        bLabel = False
                    Case "System.Windows.Forms.Label"
                        fieldName = currField.text.ToString
                        tabName = fieldName
                        bLabel = True
                        bBarCode = False
                        bBold = currField.font.bold
                        bIT = currField.font.italic
                        bUl = currField.font.Underline
                End Select
                ' OleDb parameters are positional. The four AddWithValue calls below must follow
                ' the order of the ? marks: table, field, font name, then size.
                strComm = strComm & "INSERT INTO AGSTOCKLABEL(SYSSTOCKLABEL, STABNAME, SFIELDNAME, IWIDTH, IHEIGHT, IYPOS, IXPOS, BBARCODE,bLabel, sBCFormulaID, SYSLABELTABLES, sFont, bBold, bUL, bIT, iTextSize) VALUES "
                strComm = strComm & " (" & s3GBCode.GetNewSeed(myDAD) & ",?,?," & currField.WIDTH & "," & currField.HEIGHT & "," & currField.location.y & "," & currField.location.x & ","
                ' Booleans are concatenated as their string form inside quotes, for example 'True'
                ' or 'False'.
                strComm = strComm & "'" & bBarCode & "','" & bLabel & "','" & BCID & "'," & labelID & ",?,'" & bBold & "','" & bUl & "','" & bIT & "'," & _
                    "?);"
                cmdDelete.Parameters.AddWithValue("?", tabName)
                cmdDelete.Parameters.AddWithValue("?", fieldName)
                cmdDelete.Parameters.AddWithValue("?", currField.font.name.ToString())
                ' Every element is saved with its own font size.
                cmdDelete.Parameters.AddWithValue("?", currField.font.Size)
            Next
            ' The last ? belongs to this UPDATE. Its parameter is therefore added after all the
            ' per-control parameters.
            strComm = strComm & "UPDATE AGLABELTABLES SET ILABELWIDTH = " & pnlLabel.Width & ", ILABELHEIGHT = " & pnlLabel.Height & ", SLABELNAME = ? WHERE SYSLABELTABLES = " & labelID
            cmdDelete.Parameters.AddWithValue("?", txtLabName.Text)
            cmdDelete.CommandText = strComm
            Try
                cmdDelete.ExecuteScalar()
                ' Keeps the selected name, clears bUpdateMade, refreshes the table list and
                ' rebuilds the panel from the saved rows.
                Dim mStrLName As String = cbLabels.SelectedItem
                bUpdateMade = False
                cbLabels.SelectedItem = mStrLName
                getLabelTables()
                loadLabel(mStrLName)

            Catch ex As Exception
                ' Any failure of the batch is shown in a message box and is not rethrown.
                s3GBCode.cMsgBoxOK("OK", ex.ToString, "Error Saving Label", True, True)
            End Try
        End If
        cmdDelete.Dispose()
    End Sub

    ''' <summary>
    ''' Refills the label combo with a blank first entry followed by every label name, then
    ''' refreshes the table list, panel size and SQL grid.
    ''' </summary>
    Public Sub getLabels()
        Dim q As New DataTable
        Dim strComm As String = "SELECT SYSLABELTABLES, SLABELNAME AS [Label Name] from AGLABELTABLES"

        Dim ncmd As New OleDbCommand(strComm, myDAD.myOleConnection)
        Dim nreader As OleDbDataReader
        nreader = ncmd.ExecuteReader
        cbLabels.Items.Clear()
        cbLabels.Items.Add("")

        While nreader.Read
            cbLabels.Items.Add(nreader.Item("Label Name"))
        End While
        nreader.Close()
        ncmd.Dispose()

        getLabelTables()
        resizeLabel()
        popSQLGrid()

    End Sub

    ''' <summary>
    ''' Clears the panel and recreates one control per stored element of the named label. The
    ''' label's ID is found by name, so the name should be unique. bLoading is set here and is not
    ''' reset in this method.
    ''' </summary>
    Public Sub loadLabel(ByVal sLabelName As String)
        bLoading = True
        pnlLabel.Controls.Clear()

        Dim currLabelID As Integer = s3GBCode.GetID("SYSLABELTABLES", "AGLABELTABLES", "SLABELNAME = '" & Replace(sLabelName, "'", "''") & "'", myDAD)
        Dim bBOLD As Boolean
        Dim bUL As Boolean
        Dim bIT As Boolean
        Dim fStyle As FontStyle
        Dim strComm As String = "SELECT * from agSTOCKLABEL WHERE SYSLABELTABLES = '" & currLabelID & "'"
        Dim ncmd As New OleDbCommand(strComm, myDAD.myOleConnection)
        Dim nreader As OleDbDataReader
        nreader = ncmd.ExecuteReader
        fStyle = Nothing
        pnlLabel.Controls.Clear()
        While nreader.Read
            fStyle = FontStyle.Regular

            bBOLD = s3GBCode.FixNullBool(nreader.Item("bBold"))
            bIT = s3GBCode.FixNullBool(nreader.Item("bIT"))
            bUL = s3GBCode.FixNullBool(nreader.Item("bUL"))
            ' Marks the element's Table.Field in the field list. The 0 is passed through
            ' unchanged.
            highLightFields(nreader.Item("sTabName") & "." & nreader.Item("sFieldName"), 0)
            ' Regular is the zero flag, so the style is built by OR-ing the set flags. For
            ' example, bold with underline gives Bold Or Underline.
            If bBOLD Then
                fStyle = FontStyle.Bold
            End If

            If bIT Then
                If fStyle <> FontStyle.Regular Then
                    fStyle = fStyle Or FontStyle.Italic
                Else
                    fStyle = FontStyle.Italic
                End If
            End If
            If bUL Then

                If fStyle <> FontStyle.Regular Then
                    fStyle = fStyle Or FontStyle.Underline
                Else
                    fStyle = FontStyle.Underline
                End If
            End If

            ' Rows with neither flag become database field boxes, rows with bLabel become Labels,
            ' and rows with bBarCode become barcode pictures.
            If Not s3GBCode.FixNullBool(nreader.Item("bBarCode")) Then
                If Not s3GBCode.FixNullBool(nreader.Item("bLabel")) Then
                    'add custom textbox
                    Dim tempTextBox As New DevExpress.XtraEditors.TextEdit
                    ' Field and label controls autosize from their font, so the stored width and
                    ' height are applied only to barcodes.
                    tempTextBox.AutoSize = True
                    tempTextBox.ToolTipController = Me.ToolTipController1
                    tempTextBox.Text = nreader.Item("sTabName") & "." & nreader.Item("sFieldName")
                    tempTextBox.ToolTip = tempTextBox.Text
                    ' The "TextBox" tag sends this control to the field branch of
                    ' saveLabelObjects, which splits its text on the dot.
                    tempTextBox.Tag = "TextBox"
                    tempTextBox.Font = New System.Drawing.Font(nreader.Item("sFont").ToString(), CSng(nreader.Item("iTextSize")), fStyle, GraphicsUnit.Point, CType(0, Byte))


                    tempTextBox.Properties.ReadOnly = True
                    tempTextBox.Location = New Point(s3GBCode.FixNullInt(nreader.Item("iXPos")), s3GBCode.FixNullInt(nreader.Item("iYPos")))
                    pnlLabel.Controls.Add(tempTextBox)
                    AddHandler tempTextBox.MouseMove, AddressOf myTextBox_MouseMove2
                    AddHandler tempTextBox.KeyDown, AddressOf myTextBox_KeyDown
                    AddHandler tempTextBox.KeyUp, AddressOf myTextBox_KeyUp
                    AddHandler tempTextBox.DoubleClick, AddressOf Me.myTextBox_DoubleClick
                    AddHandler tempTextBox.MouseDown, AddressOf myTextBox_getInfo
                    Dim newMenu As New ContextMenu
                    tempTextBox.ContextMenu = newMenu
                Else
                    Dim tempLabel As New Label
                    tempLabel.Text = nreader.Item("sFieldName")
                    ' The "Label" tag lets myLabel_MouseDown and saveLabelObjects treat this as
                    ' static text.
                    tempLabel.Tag = "Label"
                    tempLabel.AutoSize = True
                    tempLabel.Font = New System.Drawing.Font(nreader.Item("sFont").ToString(), CSng(nreader.Item("iTextSize")), fStyle, GraphicsUnit.Point, CType(0, Byte))
                    tempLabel.Location = New Point(s3GBCode.FixNullInt(nreader.Item("iXPos")), s3GBCode.FixNullInt(nreader.Item("iYPos")))
                    pnlLabel.Controls.Add(tempLabel)
                    AddHandler tempLabel.MouseDown, AddressOf myLabel_MouseDown
                    AddHandler tempLabel.KeyDown, AddressOf myTextBox_KeyDown
                    Dim newMenu As New ContextMenu
                    tempLabel.ContextMenu = newMenu
                End If
            ElseIf s3GBCode.FixNullBool(nreader.Item("bBarCode")) Then
                Dim tempPictureBox As New PictureBox
                Dim bcCodeProcessing As New Barcode
                ' The barcode image is regenerated from the stored name, and the same name goes in
                ' the tag so a later save can look up the formula ID again.
                bcCodeProcessing.DataToEncode = nreader.Item("sTabName")
                tempPictureBox.Tag = nreader.Item("sTabName")
                Dim bcimage As Metafile = bcCodeProcessing.Picture
                tempPictureBox.BackColor = Color.White
                tempPictureBox.SizeMode = PictureBoxSizeMode.Zoom
                tempPictureBox.Image = bcimage
                tempPictureBox.BorderStyle = BorderStyle.FixedSingle
                tempPictureBox.Width = nreader.Item("iWidth")
                tempPictureBox.Height = nreader.Item("iHeight")
                tempPictureBox.Location = New Point(s3GBCode.FixNullInt(nreader.Item("iXPos")), s3GBCode.FixNullInt(nreader.Item("iYPos")))
                pnlLabel.Controls.Add(tempPictureBox)
                AddHandler tempPictureBox.MouseMove, AddressOf myBarCodeBox_MouseMove
                AddHandler tempPictureBox.DoubleClick, AddressOf myBarCodeBox_DoubleClick
                AddHandler tempPictureBox.MouseDown, AddressOf myBarCodeBox_MouseDown
                AddHandler tempPictureBox.MouseUp, AddressOf myBarCodeBox_MouseUp
                Dim newMenu As New ContextMenu
                tempPictureBox.ContextMenu = newMenu
            End If
        End While
        nreader.Close()
        ' Restores the panel size and size boxes from the label header. controlActivate(True) runs
        ' once for each matching header row.
        strComm = "SELECT * FROM AGLABELTABLES WHERE SYSLABELTABLES = " & currLabelID
        ncmd.CommandText = strComm
        nreader = ncmd.ExecuteReader
        While nreader.Read
            pnlLabel.Width = nreader.Item("iLabelWidth")
            pnlLabel.Height = nreader.Item("iLabelHeight")
            cbLabels.SelectedItem = nreader.Item("sLabelName")
            txtLabelHeight.Text = nreader.Item("iLabelHeight")
            txtLabelWidth.Text = nreader.Item("iLabelWidth")
            controlActivate(True)
        End While
        nreader.Close()

    End Sub

    ''' <summary>
    ''' Shows the clicked control's text and kind in the info boxes. A blank tag is first replaced
    ''' with "Database Field".
    ''' </summary>
    Private Sub myTextBox_getInfo(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        txtContData.Text = sender.Text
        If sender.Tag = "" Then
            sender.Tag = "Database Field"
        End If
        txtContType.Text = sender.Tag
    End Sub

    ''' <summary>
    ''' A left click replaces the static Label with an editable TextEdit at the same position and
    ''' font. The tag "Label" keeps it saved as static text, and myLabel_LostFocus is attached for
    ''' when editing ends.
    ''' </summary>
    Private Sub myLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If e.Button = MouseButtons.Left Then
            Dim myTextBox As New TextEdit
            myTextBox.Text = sender.text
            myTextBox.Tag = "Label"
            myTextBox.AutoSize = True
            myTextBox.Location = New Point(sender.location.x, sender.location.y)
            myTextBox.Font = sender.font
            pnlLabel.Controls.Add(myTextBox)
            txtContData.Text = sender.Text
            If sender.Tag = "" Then
                sender.Tag = "Database Field"
            End If
            txtContType.Text = sender.Tag
            AddHandler myTextBox.MouseMove, AddressOf myTextBox_MouseMove2
            AddHandler myTextBox.KeyDown, AddressOf myTextBox_KeyDown
            AddHandler myTextBox.LostFocus, AddressOf myLabel_LostFocus
            ' The original Label is removed only after the replacement is added, so the element
            ' stays visible during the swap.
            pnlLabel.Controls.Remove(sender)
        End If
    End Sub

    ''' <summary>
    ''' Restores the normal cursor when a barcode drag or click ends.
    ''' </summary>
    Private Sub myBarCodeBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

End Class
