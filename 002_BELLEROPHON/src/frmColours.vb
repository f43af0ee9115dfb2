' Maintains the s3COLOURS table and the records attached to each colour. It shows a list of
' colours and an edit area for name, code, description, swatch and availability. It also manages
' material-type and product matches in s3STOCKCOLMATMATCHES, and has a bulk step that adds one
' colour to every product already carrying another. The owner sets myDad and myMum and then calls
' frmStart, which fills lvColours through getColours; reads go through ADODB recordsets on
' myDad.myConnection and writes through OleDbCommand on myDad.myOleConnection. Selecting a colour
' row drives the rest: PopMatProdsForColour refills the edit boxes and match list, and the SYSID
' held in column 4 of that row keys the amend, remove and match actions.
Imports ADODB
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Public Class frmColours
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies both database connections and the UserId written into the audit columns, so it must
    ''' be set before frmStart runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' Its bColours flag is set True by frmStart and back to False when this form is disposed.
    ''' </summary>
    Public myMum As frmBellerophon
    ''' <summary>
    ''' Code and name as loaded on selection; btAmend_Click only runs a duplicate check for a field
    ''' whose text differs from these, because an unchanged value would match the row being amended
    ''' itself.
    ''' </summary>
    Dim myOldCode As String = ""
    Dim myOldCol As String = ""
    ''' <summary>
    ''' Set only by ChkAvailable_Click and reset on every selection change and after a save; when
    ''' True, btAmend_Click also stamps cAVAILBY and cAVAILDATE.
    ''' </summary>
    Dim bAvailchanged As Boolean = False

    ''' <summary>
    ''' Paints a diagonal gradient from white to the colour built from stdCRed, stdCGreen and
    ''' stdCBlue across the client area, and skips the fill when bRemote is set.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Call the OnPaintBackground event of the base class.  
        MyBase.OnPaintBackground(e)
        ' LinearGradientBrush throws for an empty rectangle, as when the form is minimised, and
        ' this lets painting carry on past that.
        On Error Resume Next
        ' Define a LinearGradientBrush.
        Dim myLinearBrush As _
            New Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, _
            Color.FromArgb(stdCRed, stdCGreen, stdCBlue),  _
            LinearGradientMode.BackwardDiagonal)
        ' Fill the rectangle using myLinearBrush.
        If Not bRemote Then
            e.Graphics.FillRectangle(myLinearBrush, Me.ClientRectangle)
        End If


        ' Remove all resources when done.
        myLinearBrush.Dispose()


    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Rebuilds lvColours from every s3COLOURS row with columns 0 name, 1 description, 2 code, 3 an
    ''' empty swatch cell coloured with the stored colour, 4 SYSID, and 5 "X" when unavailable or
    ''' empty otherwise. Other handlers read columns 4 and 5 by index, so this order must be kept.
    ''' </summary>
    Private Sub getColours()
        Dim mySQL As String
        Dim myCon As ADODB.Recordset = New ADODB.Recordset
        mySQL = "SELECT * FROM s3COLOURS"
        lvColours.Items.Clear()

        Dim myString As String
        myCon.Open(mySQL, myDad.myConnection)
        Try
            Dim BColour As Color
            myString = ""
            BColour = New Drawing.Color
            ' With no rows MoveFirst raises an error, which the empty Catch swallows, leaving the
            ' cleared list empty.
            myCon.MoveFirst()
            While Not myCon.EOF
                Dim it As ListViewItem = New ListViewItem(myCon.Fields("cNAME").Value.ToString())
                ' cAVAILABLE is written from CheckBox.Checked.ToString, so "True" means available;
                ' any other value shows the row in red with "X" in column 5.
                If myCon.Fields("cAVAILABLE").Value = "True" Then
                    myString = ""
                    BColour = Drawing.Color.Green
                Else
                    myString = "X"
                    BColour = Drawing.Color.Red
                End If
                Dim pFont As Font = lvColours.Font
                ' Without this the item's own style would be applied to every subitem and the
                ' swatch's back colour would not be drawn.
                it.UseItemStyleForSubItems = False
                it.SubItems.Add(myCon.Fields("cDESCRIPTION").Value.ToString())
                it.SubItems.Add(myCon.Fields("cCODE").Value.ToString())
                ' cCOLOR holds the 32-bit ARGB integer saved from BackColor.ToArgb; for example
                ' -65536 comes back as opaque red.
                Dim myCol As Drawing.Color = Drawing.Color.FromArgb(myCon.Fields("cCOLOR").Value)
                it.SubItems.Add("", Color.Firebrick, myCol, pFont)
                it.SubItems.Add(myCon.Fields("SYSID").Value.ToString())
                it.SubItems.Add(myString)
                it.ForeColor = BColour
                lvColours.Items.Add(it)
                myCon.MoveNext()
            End While


        Catch e As Exception

        End Try

        myCon.Close()
    End Sub

    ''' <summary>
    ''' Marks the screen open on myMum and fills the colour list; getColours needs
    ''' myDad.myConnection, so both fields must already be assigned.
    ''' </summary>
    Public Sub frmStart()
        myMum.bColours = True
        getColours()
    End Sub

    ''' <summary>
    ''' Each cleanup call has its own Try so that a failure clearing myMum's flag still lets
    ''' DelUserScreen run.
    ''' </summary>
    Private Sub frmColours_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed


        Try
            myMum.bColours = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles Load, so Skin runs once when the form first loads.
    ''' </summary>
    Private Sub frmColours_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Skin(Me)
    End Sub

    ''' <summary>
    ''' Back and fore colours both take the pick, so the box shows as a solid swatch; Add and Amend
    ''' save BackColor, so this swatch is the value stored.
    ''' </summary>
    Private Sub btColPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColPick.Click
        If cdPick.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbCol.BackColor = cdPick.Color
            tbCol.ForeColor = cdPick.Color
        End If


    End Sub

    ''' <summary>
    ''' One handler sorts all three list views by the clicked column, acting on whichever list
    ''' raised the event.
    ''' </summary>
    Private Sub lvColours_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvColours.ColumnClick, lvProds.ColumnClick, lvMatCols.ColumnClick
        SortListView(sender, e.Column)
    End Sub
    ''' <summary>
    ''' Amend needs tbSYSID as well as the three text fields, because the UPDATE's WHERE clause is
    ''' built from it.
    ''' </summary>
    Private Function Checkall() As Boolean
        'This function would be best inplemented as a loop, but this will do for now
        Dim myCheck As Boolean = True
        If tbSYSID.Text = "" Then myCheck = False
        If tbCode.Text = "" Then myCheck = False
        If tbDescription.Text = "" Then myCheck = False
        If tbColourName.Text = "" Then myCheck = False

        Return myCheck
    End Function
    ''' <summary>
    ''' Add leaves out tbSYSID because the new key comes from GetNewSeed.
    ''' </summary>
    Private Function Checkall2() As Boolean
        'This function would be best inplemented as a loop, but this will do for now
        Dim myCheck As Boolean = True
        If tbCode.Text = "" Then myCheck = False
        If tbDescription.Text = "" Then myCheck = False
        If tbColourName.Text = "" Then myCheck = False

        Return myCheck
    End Function

    Private Sub btAmend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAmend.Click
        'Need to make sure cName and cCode not the same as another row in the table
        If Checkall() Then
            Try
                Dim bCopiedCol As Boolean = False
                Dim bCopiedName As Boolean = False
                ' For example, a loaded code "RD1" edited to "RD2" runs CheckColCode("RD2"); left
                ' as "RD1", the check is skipped and bCopiedCol stays False.
                If myOldCode <> tbCode.Text Then bCopiedCol = CheckColCode(tbCode.Text)
                If myOldCol <> tbColourName.Text Then bCopiedName = CheckColName(tbColourName.Text)
                If Not bCopiedCol And Not bCopiedName Then
                    ' A cMsgBox result of 1 is taken as Yes here and in every other confirmation
                    ' on this form.
                    If cMsgBox("Yes", "No", "Update the Colour Details", "Confirm Amend", False, False) = 1 Then

                        Dim Sql As String
                        ' Single quotes in the text values are doubled for the SQL literals; the
                        ' colour is written as its ARGB integer and availability as the text
                        ' "True" or "False".
                        Sql = "UPDATE s3COLOURS SET cNAME='" & Replace(tbColourName.Text, "'", "''") & "',cCODE='" & Replace(tbCode.Text, "'", "''") & "',cDESCRIPTION='" & Replace(tbDescription.Text, "'", "''") & "',cCOLOR=" & tbCol.BackColor.ToArgb.ToString & ",cAVAILABLE='" & ChkAvailable.Checked.ToString & "' WHERE SYSID=" & tbSYSID.Text
                        Dim MyComm As New OleDbCommand
                        MyComm.Connection = myDad.myOleConnection
                        MyComm.CommandText = Sql
                        MyComm.ExecuteScalar()
                        If bAvailchanged Then
                            ' This statement takes its SYSID from column 4 of the selected list
                            ' row rather than from tbSYSID; selection is what fills tbSYSID, so
                            ' the two normally agree. The time is stamped as month/day/year with a
                            ' 24-hour clock.
                            Sql = "UPDATE s3COLOURS SET cAVAILBY=" & myDad.UserId.ToString & ",cAVAILDATE='" & Format(Now, "MM/dd/yyyy HH:mm") & "' WHERE SYSID=" & lvColours.SelectedItems(0).SubItems(4).Text
                            MyComm.Connection = myDad.myOleConnection
                            MyComm.CommandText = Sql
                            MyComm.ExecuteScalar()
                        End If
                        tbColourName.Text = ""
                        tbCode.Text = ""
                        tbDescription.Text = ""
                        ' Clearing Text leaves tbCol's BackColor, so the last swatch stays visible
                        ' until another row is chosen or ClearBoxs runs.
                        tbCol.Text = ""
                        ChkAvailable.Checked = False
                        bAvailchanged = False
                        Call getColours()
                        cMsgBoxOK("Ok", "The Colour details were Amended", "Amend Confirmed", False, False)
                    End If
                Else
                    If bCopiedCol Then cMsgBoxOK("Ok", "The Colour Code you are Amending already Exists. Please Enter another one.", "Information", False, False)
                    If bCopiedName Then cMsgBoxOK("Ok", "The Colour Name you are Amending already Exists. Please Enter another one.", "Information", False, False)
                End If

            Catch ex As Exception
                ' Any failure in the checks or updates lands here, and an UPDATE that already ran
                ' before the failure stays applied.
                cMsgBoxOK("Ok", "There was an Error Amending the Colour.", "Error", False, False)
            End Try

        Else
            cMsgBoxOK("OK", "Make sure all fields are filled correctly.", "Error in save", True, True)

        End If

    End Sub

    Private Sub btClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClear.Click
        If cMsgBox("Yes", "No", "Are you Sure", "Clear Fields", False, False) = 1 Then
            ClearBoxs()
        End If
    End Sub
    ''' <summary>
    ''' Empties the colour edit boxes and resets the swatch to white; ChkAvailable, the audit boxes
    ''' and the old-value fields are left as they are.
    ''' </summary>
    Private Sub ClearBoxs()
        tbSYSID.Text = ""
        tbCode.Text = ""
        tbDescription.Text = ""
        tbColourName.Text = ""
        tbCol.BackColor = Color.White
    End Sub
    ''' <summary>
    ''' Deletes each ticked colour and then its material/product matches, both keyed on column 4 of
    ''' the ticked row. The "NOT REQUIRED" row cannot be ticked (see lvColours_ItemCheck), so it is
    ''' never removed here.
    ''' </summary>
    Private Sub btRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRemove.Click


        If lvColours.CheckedItems.Count > 0 Then
            If cMsgBox("Yes", "No", "Are you Sure (destructive change)", "Remove checked items", False, False) = 1 Then
                Try
                    Dim myEntry As ListViewItem

                    For Each myEntry In lvColours.CheckedItems
                        Dim Sql As String
                        Sql = "DELETE FROM s3COLOURS WHERE SYSID=" & myEntry.SubItems(4).Text
                        Dim MyComm As New OleDbCommand
                        MyComm.Connection = myDad.myOleConnection
                        MyComm.CommandText = Sql
                        MyComm.ExecuteScalar()
                        Sql = "DELETE FROM s3STOCKCOLMATMATCHES WHERE cCOLOURID=" & myEntry.SubItems(4).Text
                        MyComm.Connection = myDad.myOleConnection
                        MyComm.CommandText = Sql
                        MyComm.ExecuteScalar()
                    Next
                    Call getColours()
                    cMsgBoxOK("Ok", "The Checked Colours were Removed.", "Remove Confirmed", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Removing the Colours.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The current selection plays no part here, so both the code and the name must be new to the
    ''' whole table.
    ''' </summary>
    Private Sub btAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAdd.Click
        If Checkall2() Then
            Try
                Dim bCopiedCol As Boolean = False
                Dim bCopiedName As Boolean = False
                bCopiedCol = CheckColCode(tbCode.Text)
                bCopiedName = CheckColName(tbColourName.Text)
                If Not bCopiedCol And Not bCopiedName Then
                    If cMsgBox("Yes", "No", "Save the Details as a New Colour?", "Confirm New Colour", False, False) = 1 Then

                        Dim Sql As String
                        ' Stamps both the added-by and available-by audit columns with the current
                        ' user and time, in the same date format the amend uses.
                        Sql = "INSERT INTO s3COLOURS (SYSID,cNAME,cCODE,cDESCRIPTION,cCOLOR,cAVAILABLE, cAVAILBY, cAVAILDATE, cADDBY, cADDDATE) VALUES (" & GetNewSeed(myDad).ToString & ",'" & Replace(tbColourName.Text, "'", "''") & "','" & Replace(tbCode.Text, "'", "''") & "','" & Replace(tbDescription.Text, "'", "''") & "'," & tbCol.BackColor.ToArgb.ToString & ",'" & ChkAvailable.Checked.ToString & "'," & myDad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "'," & myDad.UserId.ToString & ",'" & Format(Now, "MM/dd/yyyy HH:mm") & "')"
                        Dim MyComm As New OleDbCommand
                        MyComm.Connection = myDad.myOleConnection
                        MyComm.CommandText = Sql
                        MyComm.ExecuteScalar()
                        tbColourName.Text = ""
                        tbCode.Text = ""
                        tbDescription.Text = ""
                        tbCol.Text = ""
                        bAvailchanged = False
                        Call getColours()
                        cMsgBoxOK("Ok", "The New Colour Details were Saved.", "New Colour Confirmed", False, False)
                    End If
                Else
                    ' Focus goes to the clashing box with its text selected; if both clash, the
                    ' name box ends up with focus.
                    If bCopiedCol Then
                        cMsgBoxOK("Ok", "The New Colour Code already Exists. Please Enter another one.", "Information", False, False)
                        tbCode.Focus()
                        tbCode.SelectAll()
                    End If
                    If bCopiedName Then
                        cMsgBoxOK("Ok", "The New Colour Name already Exists. Please Enter another one.", "Information", False, False)
                        tbColourName.Focus()
                        tbColourName.SelectAll()
                    End If
                End If
            Catch ex As Exception
                cMsgBoxOK("Ok", "There was an Error Saving the New Colour.", "Error", False, False)
            End Try
        Else
            cMsgBoxOK("OK", "Make sure all fields are filled corectly.", "Error in save", True, True)


        End If
    End Sub
    ''' <summary>
    ''' Returns True when any s3COLOURS row already has this code.
    ''' </summary>
    Private Function CheckColCode(ByVal myColCode As String) As Boolean
        Dim bCopied As Boolean = False
        Dim myDupeChecker As ADODB.Recordset = New ADODB.Recordset
        Dim mySQL As String = ""
        mySQL = "SELECT * FROM s3COLOURS WHERE cCODE='" & Replace(myColCode, "'", "''") & "'"
        ' The keyset cursor is needed because ADO reports RecordCount as -1 on the default
        ' forward-only cursor, which would make the > 0 test always False.
        myDupeChecker.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myDupeChecker.RecordCount > 0 Then bCopied = True

        myDupeChecker.Close()

        Return bCopied
    End Function
    ''' <summary>
    ''' Same check as CheckColCode, against cNAME instead of cCODE.
    ''' </summary>
    Private Function CheckColName(ByVal myColName As String) As Boolean
        Dim bCopied As Boolean = False
        Dim myDupeChecker As ADODB.Recordset = New ADODB.Recordset
        Dim mySQL As String = ""
        mySQL = "SELECT * FROM s3COLOURS WHERE cNAME='" & Replace(myColName, "'", "''") & "'"
        myDupeChecker.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myDupeChecker.RecordCount > 0 Then bCopied = True

        myDupeChecker.Close()

        Return bCopied
    End Function

    ''' <summary>
    ''' Blocks ticking the row named "NOT REQUIRED", which keeps it out of the actions driven by
    ''' ticked rows (remove and add-to-products).
    ''' </summary>
    Private Sub lvColours_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvColours.ItemCheck
        If lvColours.Items(e.Index).SubItems(0).Text = "NOT REQUIRED" Then e.NewValue = CheckState.Unchecked
    End Sub

    ''' <summary>
    ''' With a row selected this fills the edit area; with nothing selected the boxes and match list
    ''' are cleared and adding a match is disabled.
    ''' </summary>
    Private Sub lvColours_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvColours.SelectedIndexChanged
        If lvColours.SelectedItems.Count > 0 Then
            bAvailchanged = False
            ' Must run before the next two lines, because it loads tbCode and tbColourName from
            ' the database and those values become the baseline btAmend_Click compares against.
            PopMatProdsForColour()
            myOldCode = tbCode.Text
            myOldCol = tbColourName.Text
            ' Column 5 holds "X" for unavailable colours, as written by getColours.
            If lvColours.SelectedItems(0).SubItems(5).Text = "X" Then
                ChkAvailable.Checked = False
            Else
                ChkAvailable.Checked = True
            End If
            Dim getStaffSQL As String = ""
            Dim getStaff As ADODB.Recordset = New ADODB.Recordset
            ' s3STAFF is joined twice: as s3STAFF for the user in cAVAILBY and as s3STAFF_1 for
            ' cADDBY. The left outer joins keep the colour row when either user has no staff
            ' record, giving null names that go through FixNull before being joined into text.
            getStaffSQL = "SELECT " _
           & " s3STAFF_1.FORENAME AS ADDFORENAME," _
           & " s3STAFF_1.SURNAME AS ADDSURNAME," _
           & " s3COLOURS.cADDDATE, s3STAFF.FORENAME AS AVAILFORENAME, s3STAFF.SURNAME AS AVAILSURNAME," _
           & " s3COLOURS.cAVAILDATE" _
           & " FROM s3COLOURS LEFT OUTER JOIN" _
           & " s3STAFF ON s3COLOURS.cAVAILBY = s3STAFF.USERid LEFT OUTER JOIN" _
           & " s3STAFF AS s3STAFF_1 ON s3COLOURS.cADDBY = s3STAFF_1.USERid" _
           & " WHERE s3COLOURS.SYSID =" & lvColours.SelectedItems(0).SubItems(4).Text
            ' Keyset cursor so that RecordCount is a real count, as in CheckColCode.
            getStaff.Open(getStaffSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)


            If getStaff.RecordCount > 0 Then
                txtAddBy.Text = FixNull(getStaff.Fields("ADDFORENAME").Value) & " " & FixNull(getStaff.Fields("ADDSURNAME").Value) & " " & FixNull(getStaff.Fields("cADDDATE").Value)
                txtAvailBy.Text = FixNull(getStaff.Fields("AVAILFORENAME").Value) & " " & FixNull(getStaff.Fields("AVAILSURNAME").Value) & " " & FixNull(getStaff.Fields("cAVAILDATE").Value)
            End If
            getStaff.Close()

        Else
            Call ClearBoxs()
            lvMatCols.Items.Clear()
            btAddMatProd.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Loads the selected colour and its matches in one query. The right outer join onto s3COLOURS
    ''' returns one row per match, each repeating the colour columns, or a single row with null
    ''' match columns when there are none. For example, 3 matches give 3 rows and 3 list items,
    ''' while no matches give 1 row and an empty list.
    ''' </summary>
    Private Sub PopMatProdsForColour()
        btAddMatProd.Enabled = True
        Try
            ' Column 4 of the selected row is the colour SYSID; with no row selected this throws
            ' and the outer Catch leaves the boxes as they were.
            Dim myID As String = lvColours.SelectedItems(0).SubItems(4).Text
            Dim mySQL As String = "SELECT s3COLOURS.SYSID, s3COLOURS.cNAME, s3COLOURS.cCODE, s3COLOURS.cDESCRIPTION, s3COLOURS.cCOLOR, s3STOCKCOLMATMATCHES.SYSID AS COLMATID, " _
                & "s3STOCKCOLMATMATCHES.cCOLOURID, s3STOCKCOLMATMATCHES.cMATTYPE, s3STOCKCOLMATMATCHES.cPRODSYS," _
                & "s3MATERIALTYPE.sTYPE, s3MATERIALTYPE.sDESCRIPTION, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC " _
                & "FROM s3STOCKDESCRIPTION RIGHT OUTER JOIN " _
                & "s3STOCKCOLMATMATCHES ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKCOLMATMATCHES.cPRODSYS LEFT OUTER JOIN " _
                & "s3MATERIALTYPE ON s3STOCKCOLMATMATCHES.cMATTYPE = s3MATERIALTYPE.SYSID RIGHT OUTER JOIN " _
                & "s3COLOURS ON s3STOCKCOLMATMATCHES.cCOLOURID = s3COLOURS.SYSID " _
                & "WHERE (s3COLOURS.SYSID = " & myID & ")"

            Dim myExistingMatCols As ADODB.Recordset = New ADODB.Recordset
            myExistingMatCols.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
            lvMatCols.Items.Clear()
            If myExistingMatCols.RecordCount > 0 Then
                Try
                    Dim myMatType As String
                    myExistingMatCols.MoveFirst()
                    'Set the Colour Boxes
                    tbColourName.Text = myExistingMatCols.Fields("cNAME").Value.ToString()
                    tbDescription.Text = myExistingMatCols.Fields("cDESCRIPTION").Value.ToString()
                    tbCode.Text = myExistingMatCols.Fields("cCODE").Value.ToString()
                    tbCol.BackColor = Color.FromArgb(myExistingMatCols.Fields("cCOLOR").Value)
                    tbCol.ForeColor = Color.FromArgb(myExistingMatCols.Fields("cCOLOR").Value)
                    tbSYSID.Text = myExistingMatCols.Fields("SYSID").Value.ToString()
                    ' A null COLMATID on the first row means the join found no matches, so the
                    ' loop is skipped.
                    If Not myExistingMatCols.Fields("COLMATID").Value Is DBNull.Value Then
                        'Add entries for MatColour matches
                        While Not myExistingMatCols.EOF
                            myMatType = myExistingMatCols.Fields("sTYPE").Value.ToString
                            Dim myMatIt As New ListViewItem(myMatType)
                            myMatIt.SubItems.Add(myExistingMatCols.Fields("sDESCRIPTION").Value.ToString())
                            myMatIt.SubItems.Add(myExistingMatCols.Fields("sOURCODE").Value.ToString())
                            myMatIt.SubItems.Add(myExistingMatCols.Fields("sSHORTDESC").Value.ToString())
                            myMatIt.SubItems.Add(myExistingMatCols.Fields("COLMATID").Value.ToString())
                            lvMatCols.Items.Add(myMatIt)
                            myExistingMatCols.MoveNext()
                        End While
                    End If
                    ' The "NOT REQUIRED" colour is shown but cannot be amended.
                    If tbColourName.Text = "NOT REQUIRED" Then btAmend.Enabled = False Else btAmend.Enabled = True

                Catch e As Exception
                    cMsgBoxOK("OK", "Data Error in ColourClick", "Error", True, True)
                End Try
            End If
            myExistingMatCols.Close()
        Catch myEx As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens DbPicker over s3MATERIALTYPE using a template list whose SysID column has zero width,
    ''' so each row carries its id without showing it.
    ''' </summary>
    Private Sub btMatPick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btMatPick.Click
        Dim lv As New ListView()
        lv.Columns.Add("Type Code", 20, HorizontalAlignment.Left)
        lv.Columns.Add("Description", 40, HorizontalAlignment.Left)
        lv.Columns.Add("SysID", 0, HorizontalAlignment.Left)
        Dim myListView As ListView = DbPicker("Tick a Material Type from below or Click Ok to Exit", myDad.myConnection, lv, "SELECT sTYPE,sDESCRIPTION,SYSID FROM s3MATERIALTYPE", False)
        lv.Dispose()

        Dim I As Integer
        Dim myEntryMade As Integer = -1
        ' Keeps the last ticked index, so with several types ticked the last one in list order
        ' wins; with none ticked the material boxes are left unchanged.
        For I = 0 To myListView.Items.Count - 1
            If myListView.Items(I).Checked Then
                myEntryMade = I
            End If
        Next

        If myEntryMade > -1 Then
            tbMatCode.Text = myListView.Items(myEntryMade).SubItems(0).Text
            tbMatDesc.Text = myListView.Items(myEntryMade).SubItems(1).Text
            tbMatSYSID.Text = myListView.Items(myEntryMade).SubItems(2).Text
        End If

        myListView.Dispose()
    End Sub

    Private Sub tbProdCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbProdCode.KeyDown
        ' Enter in the search box runs the product search.
        If e.KeyCode = Keys.Enter Then btProdSearch.PerformClick()
    End Sub

    Private Sub btProdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProdSearch.Click
        Try
            ' A material type must be chosen first, and "0" counts the same as empty.
            If tbMatSYSID.Text <> "" And Not tbMatSYSID.Text = "0" Then
                ' Blank search text does nothing and shows no message.
                If Not Trim(tbProdCode.Text) = "" Then
                    ' Finds the typed text anywhere in the product code or the short description,
                    ' limited to stock whose structure has the chosen material type; for example
                    ' "RED" matches both "XRED1" and "Red cap".
                    Dim mySQL As String = "SELECT     s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sSHORTDESC, " _
                    & "        s3STOCKSTRUCTURE.sMATERIALTYPE " _
                    & "FROM         s3STOCKDESCRIPTION INNER JOIN s3STOCKSTRUCTURE ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKSTRUCTURE.sSTOCKID  " _
                    & "where (sOURCODE like '%" & Replace(tbProdCode.Text, "'", "''") & "%' or sSHORTDESC like '%" & Replace(tbProdCode.Text, "'", "''") & "%') " _
                    & "AND sMATERIALTYPE=" & tbMatSYSID.Text

                    lvProds.Items.Clear()
                    Dim myCon As ADODB.Recordset = New ADODB.Recordset
                    myCon.Open(mySQL, myDad.myConnection)
                    Try

                        ' An empty result makes MoveFirst fail; the inner Catch swallows it and
                        ' the list, already cleared, stays empty.
                        myCon.MoveFirst()
                        While Not myCon.EOF
                            Dim it As ListViewItem = New ListViewItem(myCon.Fields("sOURCODE").Value.ToString())
                            it.SubItems.Add(myCon.Fields("sSHORTDESC").Value.ToString())
                            ' Column 2 carries sSTOCKID, which btAddMatProd_Click reads as the
                            ' product key.
                            it.SubItems.Add(myCon.Fields("sSTOCKID").Value.ToString())
                            lvProds.Items.Add(it)

                            myCon.MoveNext()
                        End While


                    Catch exSearch As Exception

                    End Try

                    myCon.Close()

                End If
            Else
                cMsgBoxOK("Ok", "You must Specify a Material Type to search within first.", "No Material Type", False, False)
            End If


        Catch ex As Exception
            cMsgBoxOK("Ok", "Error Searching for Product within Material Type.", "Error", False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes each ticked match by the COLMATID held in column 4 and removes its list item at
    ''' once, so the match list is not reloaded.
    ''' </summary>
    Private Sub btRemoveMatCols_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRemoveMatCols.Click
        If lvMatCols.CheckedItems.Count > 0 Then
            If cMsgBox("Yes", "No", "Are you sure you want to Remove the Checked Material Colour Matches?", "Confirm Removal", False, False) = 1 Then
                Try
                    Dim myEntry As ListViewItem

                    For Each myEntry In lvMatCols.CheckedItems
                        Dim Sql As String
                        Sql = "DELETE FROM s3STOCKCOLMATMATCHES WHERE SYSID=" & myEntry.SubItems(4).Text
                        Dim MyComm As New OleDbCommand
                        MyComm.Connection = myDad.myOleConnection
                        MyComm.CommandText = Sql
                        MyComm.ExecuteScalar()

                        myEntry.Remove()
                    Next


                    cMsgBoxOK("Ok", "The Checked Material Colour Matches were Removed.", "Remove Confirmed", False, False)
                Catch ex As Exception
                    cMsgBoxOK("Ok", "There was an Error Removing the Material Colour Matches.", "Error", False, False)
                End Try
            End If
        End If
    End Sub

    Private Sub btAddMatProd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAddMatProd.Click

        ' Needs a chosen material type, a selected product and a selected colour; the colour key
        ' is read from tbSYSID, which selection fills.
        If (Not tbMatSYSID.Text = "") And lvProds.SelectedItems.Count > 0 And lvColours.SelectedItems.Count > 0 Then
            Dim bCopied As Boolean = False
            ' The duplicate test covers only colour and material type, so a colour holds at most
            ' one match per material type whichever product is picked.
            bCopied = CheckProdCodeAndMat(lvProds.SelectedItems(0).SubItems(2).Text, tbMatSYSID.Text, tbSYSID.Text)
            If Not bCopied Then
                If cMsgBox("Yes", "No", "Add the Material Type and Product to Selected Colour?", "Confirm Add New", False, False) = 1 Then
                    Try
                        Dim Sql As String
                        Sql = "INSERT INTO s3STOCKCOLMATMATCHES (SYSID,cCOLOURID,cMATTYPE,cPRODSYS) VALUES (" & GetNewSeed(myDad).ToString & "," & tbSYSID.Text & "," & tbMatSYSID.Text & "," & lvProds.SelectedItems(0).SubItems(2).Text & ")"
                        Dim MyComm As New OleDbCommand
                        MyComm.Connection = myDad.myOleConnection
                        MyComm.CommandText = Sql
                        MyComm.ExecuteScalar()
                        ' Reloads the boxes and the match list for the colour that is still
                        ' selected.
                        PopMatProdsForColour()
                    Catch ex As Exception
                        cMsgBoxOK("Ok", "There was an Error Adding the Material and Product to the Selected Colour.", "Error", False, False)
                    End Try
                End If
            Else
                cMsgBoxOK("Ok", "The material type is already assigned to the selected colour.", "Error", False, False)
            End If
        Else
            cMsgBoxOK("Ok", "Please select a Colour from the list, then choose a Material Type and then search and select a Product from the list.", "Information", False, False)
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the colour already has a match for this material type; myProdID is not
    ''' part of the query.
    ''' </summary>
    Private Function CheckProdCodeAndMat(ByVal myProdID As String, ByVal myMatTypeID As String, ByVal myColID As String) As Boolean
        Dim bCopied As Boolean = False
        Dim myDupeChecker As ADODB.Recordset = New ADODB.Recordset
        Dim mySQL As String = ""
        mySQL = "SELECT * FROM s3STOCKCOLMATMATCHES WHERE cMATTYPE=" & myMatTypeID & " AND cCOLOURID=" & myColID
        myDupeChecker.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
        If myDupeChecker.RecordCount > 0 Then bCopied = True

        myDupeChecker.Close()

        Return bCopied
    End Function

    Private Sub btRefreshCols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefreshCols.Click
        'Refresh the Colours list
        ClearBoxs()
        Call getColours()
        lvMatCols.Items.Clear()
    End Sub

    Private Sub tbColourName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbColourName.TextChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ListBox1.Items.Clear()
        ' Fills ListBox1 with the items GetMyParts returns for the text in tbProdCode.
        ListBox1.Items.AddRange(GetMyParts(tbProdCode.Text, myDad).Items)
    End Sub

    Private Sub lvMatCols_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvMatCols.SelectedIndexChanged

    End Sub

    Private Sub ChkAvailable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAvailable.Click
        ' This is the only place that marks availability as changed.
        bAvailchanged = True
    End Sub

    Private Sub btAddColToProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddColToProd.Click
        'This button will take the currently selected Colour, and add it to ALL products that match the Ticked Colour
        'I.E. For the currently selected, and using the ticked one, find all products that are of that colour, then
        'add the colour to that product.

        'Step 1 : Validate The Info Is Correct
        Dim bErr As Boolean = False

        'Need a Selected Colour Item and Only One Ticked one
        If Not bErr Then
            ' Needs one selected row (the colour to add) and exactly one ticked row (the colour
            ' whose products are used).
            If lvColours.SelectedItems.Count < 1 Or lvColours.CheckedItems.Count > 1 Or lvColours.CheckedItems.Count < 1 Then
                bErr = True
                cMsgBoxOK("Ok", "You must select 1 Colour and Tick 1 Colour for this process to run correctly.", "Error", False, False)
            End If
        End If
        If Not bErr Then
            ' Compares list positions, so the same colour cannot be both the source and the
            ' target.
            If lvColours.SelectedItems(0).Index = lvColours.CheckedItems(0).Index Then
                bErr = True
                cMsgBoxOK("Ok", "You cannot have the Same Colour Ticked and Selected. The Ticked Colour must be different from the Selected one.", "Error", False, False)
            End If
        End If
        If Not bErr Then
            If cbMadeIn.Checked = False And cbBoughtIn.Checked = False Then
                bErr = True
                cMsgBoxOK("Ok", "You must have at least Either Made In or Bought In Ticked.", "Error", False, False)

            End If
        End If

        If Not bErr Then
            If cMsgBox("Yes", "No", "Add " & lvColours.SelectedItems(0).SubItems(0).Text & " to Products based on " & lvColours.CheckedItems(0).SubItems(0).Text & "?", "Please Confirm", False, False) = 1 Then
                'Go ahead
                Cursor.Current = Cursors.WaitCursor
                lvChanges.Items.Clear()


                'Now Loop through all the products that match the Ticked Item
                Dim myProds As ADODB.Recordset = New ADODB.Recordset
                Dim myChecker As ADODB.Recordset = New ADODB.Recordset
                Dim myChecker2 As ADODB.Recordset = New ADODB.Recordset
                Dim myChecker3 As ADODB.Recordset = New ADODB.Recordset
                Dim mySQL As String = ""
                Dim MyComm As New OleDbCommand
                Dim myMadeIn As String = ""
                Dim myBoughtIn As String = ""
                Dim myUnPub As String = ""
                Dim myMin As Double = 0
                Dim myMax As Double = 0
                Dim myMainCode As Long = 0
                Dim myColStockID As Long = 0
                Dim myBadParts As String = ""
                Dim myListCount As Int16 = 0
                ' Filters on sMADEIN: Made In alone keeps 'True', Bought In alone keeps 'False',
                ' and with both ticked both filters are dropped so every product qualifies; the
                ' case with neither ticked was rejected above.
                If cbMadeIn.Checked = True Then myMadeIn = " AND s3STOCKDESCRIPTION.sMADEIN='True' "
                If cbBoughtIn.Checked = True Then myBoughtIn = " AND s3STOCKDESCRIPTION.sMADEIN='False' "
                If cbMadeIn.Checked = True And cbBoughtIn.Checked = True Then
                    myMadeIn = ""
                    myBoughtIn = ""

                End If
                If cbIgnoreCodes.Checked Then

                    ' Each ignore code excludes product codes that start with it; for example "AB"
                    ' adds NOT LIKE 'AB%', which drops AB100 but keeps XAB1.
                    For myListCount = 0 To lbIgnoreCodes.Items.Count - 1
                        myBadParts = myBadParts & " AND (s3STOCKDESCRIPTION.sOURCODE NOT LIKE '" + Replace(CStr(lbIgnoreCodes.Items(myListCount)), "'", "''") + "%') "
                    Next

                End If

                ' Unpublished products are left out only when this box is ticked.
                If cbIgnoreUnPub.Checked Then myUnPub = " AND s3STOCKDESCRIPTION.sPUBLISH='True' "

                mySQL = "SELECT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC, s3STOCKCOLOURS.sCOLOURID, "
                mySQL += "s3COLOURS.cNAME "
                mySQL += "FROM s3COLOURS RIGHT OUTER JOIN "
                mySQL += "s3STOCKCOLOURS ON s3COLOURS.SYSID = s3STOCKCOLOURS.sCOLOURID RIGHT OUTER JOIN "
                mySQL += "s3STOCKDESCRIPTION ON s3STOCKCOLOURS.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID "
                ' Filtering on s3STOCKCOLOURS.sCOLOURID keeps only products already linked to the
                ' ticked colour, so no product without that link comes back through the outer
                ' joins.
                mySQL += "WHERE s3STOCKCOLOURS.sCOLOURID =" & lvColours.CheckedItems(0).SubItems(4).Text & " "
                mySQL += myMadeIn & myBoughtIn & myBadParts & myUnPub & " ORDER BY s3STOCKDESCRIPTION.sOURCODE"
                myProds.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                If myProds.RecordCount > 0 Then
                    myProds.MoveFirst()
                    pb1.Value = 0
                    ' One progress step per product found, advanced after each row.
                    pb1.Maximum = myProds.RecordCount
                    Do While Not myProds.EOF

                        'Add The Colour To this Product
                        mySQL = "SELECT * FROM s3STOCKCOLOURS WHERE sCOLOURID=" & lvColours.SelectedItems(0).SubItems(4).Text & " AND sSTOCKID=" & myProds.Fields("sSTOCKID").Value.ToString
                        myChecker.Open(mySQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)
                        If myChecker.RecordCount < 1 Then
                            Try
                                ' A failure for one product is logged in lvChanges and the loop
                                ' moves on to the next product.
                                AddColour(myProds.Fields("sSTOCKID").Value, lvColours.SelectedItems(0).SubItems(4).Text)
                                lvChanges.Items.Add("OK. Colour was added to a " + myProds.Fields("sOURCODE").Value)
                            Catch ex As Exception
                                lvChanges.Items.Add("ERROR. There was a problem in adding the Colour to a " + myProds.Fields("sOURCODE").Value)
                            End Try
                        Else
                            'Already Exists Message
                            lvChanges.Items.Add("* Colour was not added to a " + myProds.Fields("sOURCODE").Value + " as it already exists.")
                        End If
                        ' Closing on each pass lets the same Recordset object be reopened for the
                        ' next product.
                        myChecker.Close()

                        myProds.MoveNext()
                        pb1.Value += 1
                    Loop
                End If
                myProds.Close()
                Cursor.Current = Cursors.Default
                pb1.Value = 0
                cMsgBoxOK("Ok", "The Selected Colour was added to Products based on the Ticked Colour.", "Complete", False, False)
                'Show Panel
                pSuppChanges.Left = (pMain.Width / 2) - pSuppChanges.Width
                pSuppChanges.Top = (pMain.Height / 2) - pSuppChanges.Height
                pSuppChanges.Visible = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Links a product to a colour in s3STOCKCOLOURS under a fresh SYSID, then creates the matching
    ''' stock level row.
    ''' </summary>
    Private Sub AddColour(ByVal MainCode As Long, ByVal myColID As String)
        Dim MyComm As New OleDbCommand
        Dim Sql As String
        Dim myNewSysID As String = GetNewSeed(myDad).ToString
        Sql = "INSERT INTO s3STOCKCOLOURS (SYSID,sSTOCKID,sCOLOURID) VALUES (" & myNewSysID.ToString & "," & MainCode.ToString & "," & myColID & ")"
        MyComm.Connection = myDad.myOleConnection
        MyComm.CommandText = Sql
        MyComm.ExecuteScalar()
        ' Passes the SYSID of the s3STOCKCOLOURS row just inserted, not the s3COLOURS id, so that
        ' is what AddColourLevel writes into sCOLOURID; the string is converted to Long
        ' implicitly.
        Call AddColourLevel(MainCode, myNewSysID)
    End Sub
    Private Sub AddColourLevel(ByVal MainCode As Long, ByVal ColId As Long)
        Dim MyComm As New OleDbCommand
        Dim myLevel As ADODB.Recordset = New ADODB.Recordset
        Dim Sql As String
        Dim myNewSysID As String = GetNewSeed(myDad).ToString
        ' New level rows start with a maximum of 250 and every other quantity at 0.
        Sql = "INSERT INTO s3STOCKLEVELS (SYSID,sSTOCKID,sCOLOURID,sMAXLEVEL,sMINLEVEL,sALLOCATED,sCURRENT,sONORDER,sUNALLOCATED) VALUES (" & myNewSysID.ToString & "," & MainCode.ToString & "," & ColId.ToString & ",250,0,0,0,0,0)"
        MyComm.Connection = myDad.myOleConnection
        MyComm.CommandText = Sql
        MyComm.ExecuteScalar()
    End Sub

    Private Sub btnAddCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCode.Click
        ' Blank codes are refused, and the added code is selected so that Remove acts on it
        ' straight away.
        If Not Trim(txtAddIgnoreCode.Text) = "" Then
            lbIgnoreCodes.Items.Add(txtAddIgnoreCode.Text)
            lbIgnoreCodes.SetSelected(lbIgnoreCodes.Items.Count - 1, True)
            txtAddIgnoreCode.Text = ""
        End If
    End Sub

    Private Sub btnRemoveCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCode.Click
        If Not lbIgnoreCodes.SelectedItems.Count = 0 Then
            ' Removes only the item at SelectedIndex, the first selected one.
            lbIgnoreCodes.Items.RemoveAt(lbIgnoreCodes.SelectedIndex)
        End If
    End Sub


    Private Sub btnCloseChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseChanges.Click
        pSuppChanges.Visible = False
    End Sub

    Private Sub btnCopyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyList.Click
        ' Copies the change log shown in the results panel.
        CopyListViewToClipboard(lvChanges)
    End Sub

    Private Sub pMain_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pMain.Paint

    End Sub

#Region "Help"
    ''' <summary>
    ''' Shows help for the hovered control, keyed on the form name and the control name. sender is
    ''' late-bound, so a control whose Text cannot be read falls back to "Help", as does one with
    ''' empty Text.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myHelpText As String
        Try
            myHelpText = sender.text
        Catch ex As Exception
            myHelpText = "Help"
        End Try
        If myHelpText = "" Then myHelpText = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, myHelpText, Nothing)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first so that controls nested inside containers also get the
    ''' hover handler; each call adds one handler per control.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        For Each contr As Control In ParentCont.Controls
            If contr.Controls.Count > 0 Then ItterateControls(contr)
            Try
                AddHandler contr.MouseHover, AddressOf Me.DoHelp

            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Attaches hover help to every control once, when the form loads.
        ItterateControls(Me)
    End Sub
#End Region
End Class
