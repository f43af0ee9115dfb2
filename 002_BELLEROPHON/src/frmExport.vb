' Exports products and their per-range list prices to a CSV file the user chooses. FormStart ticks
' the pounds option and fills the catalogue type list from s3RANGECATTYPES. The export button
' checks that at least one type is ticked, asks for confirmation and runs Export. Export reads the
' available ranges for the ticked types to build the column headings. It then queries products
' filtered by the publish, guide and kitchen/bedroom/bathroom tick boxes, and writes one line per
' product with one price column per range from GetListPrice. The bStop flag links the per-product
' error prompt to the export loop.
Imports ADODB

Public Class frmExport
    Inherits System.Windows.Forms.Form

    '
    '   Links to sections of Bellerophon
    '
    Dim myMain As BELLEROPHON.frmBellerophon
    ''' <summary>
    ''' Parent form whose bExp flag is cleared when this form is disposed.
    ''' </summary>
    Public myMum As frmBellerophon
    '
    '   Centralise Variables
    '
    Public MainForm As Form
    ''' <summary>
    ''' Set when the user picks Stop after a write error; Export checks it after each product and
    ''' clears it after showing the abort message.
    ''' </summary>
    Dim bStop As Boolean
    ''' <summary>
    ''' Supplies the database connection for every query here and is passed to screen tracking and
    ''' help, so it must be set before FormStart runs.
    ''' </summary>
    Public myDad As frmBellerophon

    ''' <summary>
    ''' Paints a diagonal gradient from white to the standard colour unless bRemote is set; On Error
    ''' Resume Next lets painting go on if the brush cannot be built.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next
        Dim brBanner As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), Drawing2D.LinearGradientMode.BackwardDiagonal)
        If bRemote = False Then
            e.Graphics.FillRectangle(brBanner, ClientRectangle)
        End If
        brBanner.Dispose()
    End Sub


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        bStop = False
        '
        'This call is required by the Windows Form Designer.
        '
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Each step has its own Try, so a failure in the first, for example myMum being Nothing, does
    ''' not skip removing the screen tracking entry.
    ''' </summary>
    Private Sub frmExport_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myMum.bExp = False
        Catch myERR As Exception

        End Try
        Try
            '   Remove yourself from user screen tracking
            DelUserScreen(Me.Tag, myDad, 0)
        Catch myERR As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on Load despite its name, applying the common skin to the form.
    ''' </summary>
    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Skin(Me)
    End Sub
    ''' <summary>
    ''' Must be called after myDad is assigned, because PopCatList opens its recordset on
    ''' myDad.myConnection.
    ''' </summary>
    Public Sub FormStart()
        rbPounds.Checked = True
        PopCatList()
    End Sub
    ''' <summary>
    ''' Each row becomes one list item with rCODE as its text and rDESCRIPTION as a sub-item; rows
    ''' described as "NOT REQUIRED" start ticked. The Open call sits outside the Try, so a query
    ''' failure reaches the caller instead of the error message.
    ''' </summary>
    Private Sub PopCatList()
        Dim myRs As New Recordset
        Dim mySQL As String = ""

        mySQL = "SELECT * FROM s3RANGECATTYPES ORDER BY rCODE"
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        Try
            lvCatTypes.Items.Clear()
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                While Not myRs.EOF
                    Dim mylvItem As New ListViewItem(myRs.Fields("rCODE").Value.ToString)
                    Try
                        ' Comparing a Null description can throw; the inner Try keeps the row and
                        ' simply leaves it unticked.
                        If myRs.Fields("rDESCRIPTION").Value = "NOT REQUIRED" Then mylvItem.Checked = True
                    Catch ex As Exception

                    End Try
                    mylvItem.SubItems.Add(myRs.Fields("rDESCRIPTION").Value.ToString)
                    lvCatTypes.Items.Add(mylvItem)
                    myRs.MoveNext()
                End While
            End If
        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Populating Catalogue List.", "Error", False, False)
        End Try
        myRs.Close()
    End Sub

    ''' <summary>
    ''' The button is disabled while Export runs so a second click cannot start another export;
    ''' cMsgBox returns 1 for its first button, "Yes".
    ''' </summary>
    Private Sub btnExports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExports.Click
        Dim myErr As Boolean = False
        If myErr = False Then
            If lvCatTypes.CheckedItems.Count = 0 Then
                cMsgBoxOK("Ok", "You must at least tick one Catalogue Type.", "No Catalogues Selected", False, False)
                myErr = True
            End If
        End If
        If myErr = False Then
            If cMsgBox("Yes", "No", "Please note this may take a long time Depending on the amount of data Specified and should ideally be run at the end of the day.", "Begin Export?", False, False) = 1 Then
                btnExports.Enabled = False
                Export()
                btnExports.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes a heading row, a marker row, then one row per product with a column per range. The
    ''' order of myRanges fixes the price column order, because every product walks the same
    ''' recordset from its start.
    ''' </summary>
    Private Sub Export()
        Dim mySaver As New SaveFileDialog
        Dim myQUERY As String = ""
        Dim myRanges As New Recordset
        Dim myProducts As New Recordset
        Dim mySelRange As String = ""
        Dim myAvail As String = ""
        Dim myPublish As String = ""
        Dim myAnd As String = ""
        Dim myWhere As String = ""
        Dim myPrev As String = ""
        Dim myErr As Boolean = False
        Dim myWrite As Boolean = False
        Dim myLVItem As ListViewItem = Nothing

        Dim myListP As Double = 0
        Dim myBox As Boolean = False
        Dim myXSQL As String = ""

        mySaver.Filter = "Comma Seperated Values|*.csv"
        mySaver.Title = "Export File To"
        mySaver.FileName = "Product Export.csv"
        ' Cancelling or leaving the name empty skips the whole export without any message.
        If mySaver.ShowDialog = Windows.Forms.DialogResult.Cancel Then myBox = True
        If mySaver.FileName = "" Then myBox = True
        If myBox = False Then
            Dim myFilename As String = mySaver.FileName
            Cursor.Current = Cursors.WaitCursor
            pb1.Value = 0
            '   Collate ranges and stock types
            For Each myLVItem In lvCatTypes.Items
                ' Builds a quoted list such as 'K1','B2', with apostrophes doubled; SubItems(0) is
                ' the item text, which holds rCODE.
                If myLVItem.Checked = True Then mySelRange &= "'" & Replace(myLVItem.SubItems(0).Text, "'", "''") & "',"
            Next
            ' Drops the trailing comma, so "'K1','B2'," becomes "'K1','B2'"; the click handler
            ' ensures at least one item is ticked, so the string is never empty here.
            mySelRange = Mid(mySelRange, 1, Len(mySelRange) - 1)
            '   Build SQL
            myQUERY = "SELECT s3RANGES.SYSID, s3RANGES.rRANGENAME, s3RANGES.rAVAILABLE, s3RANGECATTYPES.rCODE "
            myQUERY &= "FROM s3RANGES LEFT OUTER JOIN "
            myQUERY &= "s3RANGECATTYPES ON s3RANGES.rCATTYPE = s3RANGECATTYPES.SYSID "
            ' Only ranges flagged available and belonging to a ticked type become price columns.
            myQUERY &= "WHERE (s3RANGECATTYPES.rCODE IN (" & mySelRange & ")) AND (s3RANGES.rAVAILABLE = 'True') "
            myQUERY &= "ORDER BY s3RANGES.rRANGENAME"
            myRanges.Open(myQUERY, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
            If myRanges.RecordCount > 0 Then
                '   Put in fixed fields
                myPrev &= "Product Code,"
                myPrev &= "Description,"
                myPrev &= "Category,"
                myPrev &= "Width,"
                myPrev &= "Height,"
                myPrev &= "Depth,"

                myPrev &= "Range Dependant Units,"

                myRanges.MoveFirst()
                While Not myRanges.EOF
                    myPrev = myPrev & myRanges.Fields("rRANGENAME").Value.ToString & " (" & myRanges.Fields("SYSID").Value.ToString & "),"
                    myRanges.MoveNext()
                End While
                '   Drop Out Preview Heading
                Try
                    ' File number 1 is used throughout; if opening fails, myErr makes the code
                    ' below show the "Could not Open" message instead of writing.
                    FileOpen(1, myFilename, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
                Catch myReaderr As Exception
                    myErr = True
                End Try
                Try
                If myErr = False Then
                    PrintLine(1, myPrev)
                    ' Second line of the file: seven markers, one under each fixed heading, with
                    ' no markers for the range columns.
                    myPrev = "ORD:,DSC:,REPCAT:,SUGX:,SUGZ:,SUGY:,:,"
                    PrintLine(1, myPrev)

                    If cboxPublish.Checked = True Then
                        myWhere = "WHERE"
                        myPublish = " (s3STOCKDESCRIPTION.sPUBLISH = 'True') "
                    End If
                    If cboxAvail.Checked = True Then
                        myWhere = "WHERE"
                        myAvail = " (s3STOCKDESCRIPTION.sINGUIDE = 'True') "
                    End If
                    ' With both boxes ticked the clause reads "WHERE (publish test) AND (guide
                    ' test)".
                    If cboxPublish.Checked = True And cboxAvail.Checked = True Then myAnd = " AND "

                    '   Work out SQL sections for Bath,Bed and Kit
                    myXSQL = GetKBBTypeSQL()
                    ' GetKBBTypeSQL returns a clause starting with " AND "; when no WHERE was
                    ' started, Mid from position 6 drops those five characters so the clause
                    ' becomes " WHERE (...)".
                    If myWhere = "" And myXSQL <> "" Then myXSQL = " WHERE " & Mid(myXSQL, 6)

                    '   Build SQL for Products
                    myQUERY = "SELECT s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKTYPES.sTYPEDESC, s3STOCKTYPES.sTYPECODE, "
                    myQUERY &= "s3STOCKSTRUCTURE.sX, s3STOCKSTRUCTURE.sY, s3STOCKSTRUCTURE.sZ, s3STOCKDESCRIPTION.sSTOCKID, "
                    myQUERY &= "ISNULL ((SELECT CODE FROM s3RANGEDEPENDANT "
                    ' RANGEDEP is '*' when no s3RANGEDEPENDANT row has this product code,
                    ' otherwise the matching code.
                    myQUERY &= "WHERE (s3STOCKDESCRIPTION.sOURCODE = CODE)),'*') AS RANGEDEP, s3KBBTYPE.sKBBTYPECODE AS KBB "
                    ' The chain of right outer joins keeps every stock description row even
                    ' without structure, master or KBB type rows, leaving those columns Null.
                    myQUERY &= "FROM s3KBBTYPE RIGHT OUTER JOIN "
                    myQUERY &= "s3STOCKMASTER ON s3KBBTYPE.SYSID = s3STOCKMASTER.sKBBTYPE RIGHT OUTER JOIN "
                    myQUERY &= "s3STOCKSTRUCTURE ON s3STOCKMASTER.SYSID = s3STOCKSTRUCTURE.sSTOCKID RIGHT OUTER JOIN "
                    myQUERY &= "s3STOCKDESCRIPTION ON s3STOCKSTRUCTURE.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN "
                    myQUERY &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID "
                    myQUERY &= myWhere & myPublish & myAnd & myAvail & myXSQL
                    myQUERY &= "ORDER BY s3STOCKDESCRIPTION.sOURCODE"
                    myProducts.Open(myQUERY, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)

                    If myProducts.RecordCount > 0 Then
                        Me.Refresh()
                        ' Progress runs from 0 to the product count, one step per product read.
                        pb1.Maximum = myProducts.RecordCount
                        myProducts.MoveFirst()

                        While Not myProducts.EOF
                            ' Rewound for each product so every row gets a price column for every
                            ' range.
                            myRanges.MoveFirst()
                            myPrev = myProducts.Fields("sOURCODE").Value.ToString & ","
                            ' Commas become spaces so the description cannot split into extra CSV
                            ' columns.
                            myPrev &= RemoveComma(myProducts.Fields("sSHORTDESC").Value).ToString & ","
                            If cboxConvProd.Checked = True Then
                                myPrev &= ConvProdType(myProducts.Fields("sTYPECODE").Value, myProducts.Fields("sTYPEDESC").Value.ToString) & ","
                            Else
                                myPrev &= myProducts.Fields("sTYPEDESC").Value.ToString & ","
                            End If
                            myPrev &= myProducts.Fields("sX").Value.ToString & ","
                            myPrev &= myProducts.Fields("sY").Value.ToString & ","
                            myPrev &= myProducts.Fields("sZ").Value.ToString & ","

                            ' '*' means no range-dependent entry, written as N; any other code
                            ' writes Y.
                            If myProducts.Fields("RANGEDEP").Value = "*" Then
                                myPrev &= "N,"
                            Else
                                myPrev &= "Y,"
                            End If

                            While Not myRanges.EOF
                                '   Get Prices
                                myListP = GetListPrice(myProducts.Fields("sSTOCKID").Value.ToString, myRanges.Fields("SYSID").Value.ToString)
                                ' Format rounds to two decimals and the text converts back to
                                ' Double; in pence mode 12.5 then becomes 1250.
                                myListP = Format(myListP, "0.00")
                                If rbPence.Checked = True Then myListP *= 100

                                ' Missing prices write X; in pence mode -1 has become -100, which
                                ' still lands here.
                                If Val(myListP) <= -1 Then
                                    myPrev &= "X,"
                                Else
                                    ' With the blank option every found price is written as 0.
                                    If rbBlank.Checked = True Then
                                        If myListP <> -1 Then
                                            myListP = 0
                                            myWrite = True
                                        End If
                                    End If
                                    ' Marks that at least one range had a price, so the row is
                                    ' worth writing.
                                    myWrite = True

                                    myPrev &= myListP.ToString & ","
                                End If

                                myRanges.MoveNext()
                            End While
                            Try
                                ' Products whose every range column is X are left out of the file.
                                If myWrite = True Then
                                    PrintLine(1, myPrev)
                                    myWrite = False
                                End If
                            Catch ex As Exception
                                ' Choosing Stop sets bStop, which ends the loop once the progress
                                ' bar has been updated.
                                If cMsgBox("Continue", "Stop", "Error writing information for " + myProducts.Fields("sOURCODE").Value, "Error", False, False) <> 1 Then bStop = True
                            End Try
                            myProducts.MoveNext()
                            '   Update Progress bar
                            pb1.Value = pb1.Value + 1
                            ' For example, 50 of 200 products shows "Export Progress 25%".
                            lblProg.Text = "Export Progress " & Format(pb1.Value / pb1.Maximum * 100, "0").ToString & "%"
                            lblProg.Update()
                            '   Check to see if you must stop
                            If bStop = True Then Exit While
                        End While
                    End If
                Else
                    cMsgBoxOK("Ok", "Could not Open the File. It may already be in Use.", "File Error", False, False)
                End If
                Catch ex As Exception
                    ' Any exception while querying or writing marks the export as failed.
                    myErr = True
                End Try
            Else
                ' No available ranges for the ticked types means the file is never opened and the
                ' export reports failure.
                myErr = True
            End If
            '   Tidy up
            Try
                ' Each close is wrapped separately because either recordset, or the file, may
                ' never have been opened.
                myRanges.Close()
            Catch ex As Exception

            End Try
            Try
                myProducts.Close()
            Catch ex As Exception

            End Try
            Try
                FileClose(1)
            Catch ex As Exception

            End Try
            pb1.Value = 0
            lblProg.Text = "Export Progress"
            Cursor.Current = Cursors.Default

            ' An abort takes precedence over failure; bStop is cleared so the next export does not
            ' stop at its first product.
            If bStop = True Then
                cMsgBoxOK("Ok", "Product Export Aborted.", "Export Stopped", False, False)
                bStop = False
            ElseIf myErr = True Then
                cMsgBoxOK("Ok", "Product Export Failed.", "Export Failed", False, False)
            Else
                cMsgBoxOK("Ok", "Product Information Saved as '" & mySaver.FileName & "'", "Success", False, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns an " AND (...)" clause on s3KBBTYPE.sKBBTYPECODE, or an empty string when none of
    ''' the three boxes is ticked. Later assignments overwrite earlier ones, so the widest matching
    ''' combination wins. For example, Kitchen plus Bath ends with LIKE '%A%' OR LIKE '%K%' OR =
    ''' 'O'. Code 'O' passes whenever any box is ticked.
    ''' </summary>
    Private Function GetKBBTypeSQL() As String
        '   Check for kitchen bedroom bathroom
        Dim myT As String = ""

        Dim myKitch As Boolean = False
        Dim myBed As Boolean = False
        Dim myBath As Boolean = False

        '   Get tickboxes
        If cboxKit.Checked = True Then myKitch = True
        If cboxBed.Checked = True Then myBed = True
        If cboxBath.Checked = True Then myBath = True

        '   Build SQL
        '   Single
        If myKitch = True Then myT = " AND (s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "K" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE = '" & "O" & "') "
        If myBed = True Then myT = " AND (s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "B" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE = '" & "O" & "') "
        If myBath = True Then myT = " AND (s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "A" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE = '" & "O" & "') "

        '   Doubles
        If myBath = True And myBed = True Then myT = " AND (s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "A" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "B" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE = '" & "O" & "') "
        If myBath = True And myKitch = True Then myT = " AND (s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "A" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "K" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE = '" & "O" & "') "
        If myBed = True And myKitch = True Then myT = " AND (s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "B" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "K" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE = '" & "O" & "') "

        '   Triples
        If myKitch = True And myBed = True And myBath = True Then
            myT = " AND (s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "K" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "B" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE LIKE '" & "%" & "A" & "%" & "' OR s3KBBTYPE.sKBBTYPECODE = '" & "O" & "') "
        End If

        Return myT
    End Function
    ''' <summary>
    ''' Reads one costing row for the stock and range pair, defaulting to -1 when none exists;
    ''' Export calls it once per product per range column.
    ''' </summary>
    Private Function GetListPrice(ByVal myStockID As String, ByVal myRangeID As String) As Double
        Dim myP As Double = -1
        Dim mySQL As String = ""
        Dim myRs As New Recordset
        mySQL = "SELECT TOP 1 sLISTPRICE FROM s3STOCKRANGECOSTING WHERE sSTOCKID='" & Replace(myStockID, "'", "''") & "' AND sRANGEID='" & Replace(myRangeID, "'", "''") & "'"
        myRs.Open(mySQL, myDad.myConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockUnspecified)
        If myRs.RecordCount > 0 Then
            myP = myRs.Fields("sLISTPRICE").Value
        End If
        myRs.Close()
        Return myP
    End Function
    ''' <summary>
    ''' Copies the string character by character, replacing each comma with a space, so "A,B"
    ''' becomes "A B"; strings without a comma come back unchanged.
    ''' </summary>
    Private Function RemoveComma(ByVal myStr As String) As String
        Dim myT As String = ""
        Dim myCount As Integer = 0
        If InStr(1, myStr, ",", CompareMethod.Text) <> 0 Then
            For myCount = 1 To Len(myStr)
                If Mid(myStr, myCount, 1) = "," Then
                    myT &= " "
                Else
                    myT &= Mid(myStr, myCount, 1)
                End If
            Next
        Else
            myT = myStr
        End If
        Return myT
    End Function
    ''' <summary>
    ''' Maps the numeric type code to a group name; codes not listed, such as 4, 9 or 13, keep the
    ''' type description passed in.
    ''' </summary>
    Private Function ConvProdType(ByVal myProdType As Short, ByVal myDesc As String) As String
        Dim myString As String = myDesc
        Select Case myProdType
            Case 1, 2, 3, 12
                myString = "Unit"
            Case 5, 7
                myString = "Decorative"
            Case 6, 8, 10, 11
                myString = "Accessory"

            Case 14
                myString = "Worktop"
            Case 15, 17
                myString = "Misc."
            Case 16
                myString = "Appliance"
            Case 18
                myString = "Delivery"
        End Select
        Return myString
    End Function

    Private Sub cboxPublish_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxPublish.CheckedChanged

    End Sub
    Private Sub cboxAvail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxAvail.CheckedChanged

    End Sub
    Private Sub cboxConvProd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboxConvProd.CheckedChanged

    End Sub
    ''' <summary>
    ''' Radio buttons, check boxes and ticked list items use the fonts of the lblBold and lblUnBold
    ''' labels to show their state in bold.
    ''' </summary>
    Private Sub rbPounds_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPounds.CheckedChanged
        If rbPounds.Checked = True Then
            rbPounds.Font = lblBold.Font
        Else
            rbPounds.Font = lblUnBold.Font
        End If
    End Sub
    Private Sub rbPence_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPence.CheckedChanged
        If rbPence.Checked = True Then
            rbPence.Font = lblBold.Font
        Else
            rbPence.Font = lblUnBold.Font
        End If
    End Sub
    Private Sub rbBlank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBlank.CheckedChanged
        If rbBlank.Checked = True Then
            rbBlank.Font = lblBold.Font
        Else
            rbBlank.Font = lblUnBold.Font
        End If
    End Sub

    ''' <summary>
    ''' Check boxes update their font on Click, while radio buttons use CheckedChanged.
    ''' </summary>
    Private Sub cboxPublish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxPublish.Click
        If cboxPublish.Checked = True Then
            cboxPublish.Font = lblBold.Font
        Else
            cboxPublish.Font = lblUnBold.Font
        End If
    End Sub
    Private Sub rbBlank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBlank.Click

    End Sub
    Private Sub rbPence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPence.Click

    End Sub
    Private Sub rbPounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPounds.Click

    End Sub
    Private Sub cboxConvProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxConvProd.Click
        If cboxConvProd.Checked = True Then
            cboxConvProd.Font = lblBold.Font
        Else
            cboxConvProd.Font = lblUnBold.Font
        End If
    End Sub
    Private Sub cboxAvail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxAvail.Click
        If cboxAvail.Checked = True Then
            cboxAvail.Font = lblBold.Font
        Else
            cboxAvail.Font = lblUnBold.Font
        End If
    End Sub

    Private Sub lvCatTypes_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvCatTypes.ItemCheck

    End Sub
    Private Sub lvCatTypes_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvCatTypes.ItemChecked
        If e.Item.Checked = True Then
            e.Item.Font = lblBold.Font
        Else
            e.Item.Font = lblUnBold.Font
        End If
    End Sub
    Private Sub lvCatTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvCatTypes.SelectedIndexChanged

    End Sub


    Private Sub cboxKit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxKit.CheckedChanged

    End Sub
    Private Sub cboxBed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxBed.CheckedChanged

    End Sub
    Private Sub cboxBath_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxBath.CheckedChanged

    End Sub
    Private Sub cboxKit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxKit.Click
        If cboxKit.Checked = True Then
            cboxKit.Font = lblBold.Font
        Else
            cboxKit.Font = lblUnBold.Font
        End If
    End Sub
    Private Sub cboxBath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxBath.Click
        If cboxBath.Checked = True Then
            cboxBath.Font = lblBold.Font
        Else
            cboxBath.Font = lblUnBold.Font
        End If
    End Sub
    Private Sub cboxBed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxBed.Click
        If cboxBed.Checked = True Then
            cboxBed.Font = lblBold.Font
        Else
            cboxBed.Font = lblUnBold.Font
        End If
    End Sub
    '   Help Procedure
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        '   Get wording from text of control
        Dim myTag As String
        ' Help text comes from the control's Text through late binding, falling back to "Help"
        ' when the property is missing or empty.
        Try
            myTag = sender.text
        Catch ex As Exception
            myTag = "Help"
        End Try
        If myTag = "" Then myTag = "Help"
        ' ShowHelp is given the form name, the control name and the help text.
        ShowHelp(Me.Name, sender.Name, myDad, myTag, Nothing)
    End Sub
    ''' <summary>
    ''' Recurses into containers first, then attaches DoHelp to every control at every depth, but
    ''' not to the form itself.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each myControl As Control In ParentCont.Controls
            If myControl.Controls.Count > 0 Then ItterateControls(myControl)
            Try
                AddHandler myControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Load is also handled by frmBlank_Activated, so skinning and help wiring both happen when the
    ''' form loads.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub
End Class
