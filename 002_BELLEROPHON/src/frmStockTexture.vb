' Maintains the texture catalogue and the links from material types to textures. Images are stored
' as binary fields and are always passed through a file on disk before they reach a picture box or
' the image list. The texture grid, the editor controls and the two material lists are kept in
' step by reloading them from the database after each write. The form-level textID names the
' texture being edited, and several methods read it. While bLoading is set, the event handlers
' that would otherwise write back to the database do nothing, so code must set it around any
' change it makes to the controls.
Imports System.Data.OleDb
Imports System.IO
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Public Class frmStockTexture
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Owning form that supplies both the ADO and the OleDb connection and the user's department;
    ''' every query reads it, so it must be assigned before any populate method or handler runs.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' One dialog is kept for the form's lifetime, so it keeps its last chosen file between calls
    ''' to changePicture.
    ''' </summary>
    Dim myDialog As New OpenFileDialog()
    ''' <summary>
    ''' Key of the texture loaded into the editor; 0 after resetScreen. Delete runs only when it is
    ''' above 0, and setDefTexture uses it to choose which row becomes the default.
    ''' </summary>
    Dim textID As Integer = 0
    ''' <summary>
    ''' Set while the ItemCheck handler itself clears the SELECT ALL row, so that change does not
    ''' cascade into unchecking every material.
    ''' </summary>
    Dim bAllMats As Boolean = False
    ''' <summary>
    ''' True while code fills or resets controls; FocusedRowChanged, CellValueChanging and the
    ''' default checkbox handler skip their work while it is set.
    ''' </summary>
    Dim bLoading As Boolean = False
    ''' <summary>
    ''' Fills the checklist with material descriptions in alphabetical order, preceded by a SELECT
    ''' ALL row at index 0; the ItemCheck handler treats index 0 as that row.
    ''' </summary>
    Public Sub popMaterials()
        '###########################################################
        'Populize the Material List
        '###########################################################
        Dim rs As New ADODB.Recordset
        rs.ActiveConnection = myDad.myConnection
        chLBMaterials.Items.Clear()
        rs.Open("SELECT SDESCRIPTION as Mat FROM s3MATERIALTYPE ORDER BY SDESCRIPTION")
        ' An empty material table leaves the list completely empty, with no SELECT ALL row either.
        If rs.EOF = False Then
            rs.MoveFirst()
            chLBMaterials.Items.Add("SELECT ALL", CheckState.Unchecked)
            Do While rs.EOF = False
                chLBMaterials.Items.Add(rs.Fields("Mat").Value, CheckState.Unchecked)
                rs.MoveNext()
            Loop
        End If

        rs.Close()
    End Sub
    ''' <summary>
    ''' Counts the rows that have this key and a non-null image field. Callers check it before
    ''' GetTextureFromDB, so no fetch is attempted for a texture that has no image.
    ''' </summary>
    Public Function hasImage(ByRef textureID As Integer) As Boolean
        '#############################################################
        'This purpose of this function is to retrun a boolean value #
        'indicating whether a texture image exists or not           #
        '#############################################################
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT COUNT(SYSTEXTURE) FROM AGTEXTURES WHERE SYSTEXTURE = " & textureID & " AND ITEXTURE IS NOT NULL "
        If FixNullInt(cmd.ExecuteScalar()) = 0 Then Return False Else Return True
    End Function
    ''' <summary>
    ''' Rebuilds the image list and the image list box in texture-name order. Each image field is
    ''' written through an ADODB.Stream to the temp file, read back, and copied into a Bitmap. cnt
    ''' keeps the image index in step with the list position even though rows are skipped: if the
    ''' second of three textures has no image, the third gets index 1.
    ''' </summary>
    Public Sub popTextures()
        ''###########################################################
        ''Populize the Texture List
        ''###########################################################
        Dim fsRead As FileStream
        Dim rs As New ADODB.Recordset
        Dim cnt As Integer = 0
        Dim myImg As Image
        Dim myStr As String = "SELECT  * FROM AGTEXTURES ORDER BY STEXTNAME"
        rs.ActiveConnection = myDad.myConnection
        imgCollTextures.Clear()
        imgLB.Items.Clear()
        imgLB.ValueMember = "sTextName"
        rs.Open(myStr)
        If rs.EOF = False Then
            rs.MoveFirst()
            Do While rs.EOF = False
                ' Textures whose image field reads back as an empty string are left out of imgLB
                ' entirely, so they cannot be picked for linking from this list.
                If FixNull(rs.Fields("iTexture").Value) <> "" Then
                    Dim myStream As New ADODB.Stream
                    With myStream
                        .Type = ADODB.StreamTypeEnum.adTypeBinary
                        .Open()
                        .Write(rs.Fields("iTexture"))
                        ' The same temp file is used by displayImage, getImages and
                        ' getTextureInfo, and each call overwrites it.
                        .SaveToFile(cnstFILEPATH & "s3TmpImg2.tmp", ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                        .Close()
                    End With
                    myStream = Nothing
                    fsRead = New FileStream(cnstFILEPATH & "s3TmpImg2.tmp", FileMode.Open, FileAccess.Read)
                    ' A GDI+ image created from a stream needs that stream for its whole life, so
                    ' the pixels are copied into a new Bitmap. The stream can then be closed and
                    ' the file overwritten for the next row.
                    Using tmpImg As Image = Image.FromStream(fsRead)
                        myImg = New Bitmap(tmpImg)
                    End Using
                    imgCollTextures.Images.Add((myImg))
                    fsRead.Close()
                    ' The item's value is the texture name (see ValueMember), and its image is
                    ' taken from position cnt in the collection.
                    imgLB.Items.Add(rs.Fields("sTextName").Value, cnt)
                    cnt = cnt + 1
                End If
                rs.MoveNext()
            Loop
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Inner joins give one row per material-to-texture link, so materials without a link do not
    ''' appear. Pass the previous focused handle to keep the same row focused after the reload; the
    ''' default of -1 leaves focus to the grid.
    ''' </summary>
    Public Sub popMatTextsGrid(Optional ByVal rHandle As Integer = -1)
        '============================================================
        'Purpose: Sets and refreshes the grid data
        'Parameters:
        'Purpose:
        '============================================================
        Dim sql As String
        Dim da As OleDbDataAdapter
        Dim dt As DataTable
        sql = "SELECT     s3MATERIALTYPE.sDESCRIPTION AS [Material], agTEXTURES.sTextName AS [Texture Name]"

        sql += " FROM         agTEXTURES INNER JOIN"
        sql += " agMATERIALTEXTURES ON agTEXTURES.sysTexture = agMATERIALTEXTURES.textID INNER JOIN"
        sql += " s3MATERIALTYPE ON agMATERIALTEXTURES.matID = s3MATERIALTYPE.SYSID"
        dt = New DataTable
        da = New System.Data.OleDb.OleDbDataAdapter(sql, myDad.myOleConnection)
        da.Fill(dt)
        grdMatTextures.DataSource = dt
        If rHandle > -1 Then grdViewMatTextures.FocusedRowHandle = rHandle
    End Sub
    ''' <summary>
    ''' Makes the other controls match the clicked link row. Only the material whose description
    ''' equals the row's material stays checked, so the SELECT ALL row is always cleared. The
    ''' texture with the same name is selected and its image is shown.
    ''' </summary>
    Private Sub grdViewMatTextures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewMatTextures.Click
        '#############################################################
        'Purpose - to set material to Texture selected
        '#############################################################
        If grdViewMatTextures.RowCount > 0 And grdViewMatTextures.FocusedRowHandle > -1 Then
            Dim dRow As DataRow = grdViewMatTextures.GetDataRow(grdViewMatTextures.FocusedRowHandle)
            Dim i As Integer
            For i = 0 To chLBMaterials.Items.Count - 1

                If Not chLBMaterials.Items(i).Value.Equals(dRow("Material")) Then
                    chLBMaterials.Items(i).CheckState = CheckState.Unchecked
                Else
                    chLBMaterials.Items(i).CheckState = CheckState.Checked
                End If
            Next
            For i = 0 To imgLB.Items.Count - 1
                ' The loop does not stop at the first match; texture names are unique because
                ' checkTextName is run before each insert and update.
                If imgLB.Items(i).Value.Equals(dRow("Texture Name")) Then imgLB.SelectedIndex = i
            Next
            displayImage()
        End If

    End Sub
    Private Sub imgLB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgLB.Click
        displayImage()
    End Sub
    ''' <summary>
    ''' Turns the name selected in imgLB into a key with GetID, doubling any single quotes so the
    ''' name stays inside the SQL literal. A texture with no image leaves the previous picture
    ''' showing, and any error is silently ignored.
    ''' </summary>
    Public Sub displayImage()
        Dim myID As Integer = GetID("SYSTEXTURE", "agTEXTURES", "STEXTNAME = '" & Replace(imgLB.SelectedValue & "", "'", "''") & "'", myDad)
        Try

            If hasImage(myID) = True Then
                GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & myID, cnstFILEPATH & "s3TmpImg2.tmp", myDad)
                picMatTexture.ImageLocation = cnstFILEPATH & "s3TmpImg2.tmp"
            End If
            picMatTexture.SizeMode = PictureBoxSizeMode.StretchImage
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Tells btnLinkMatToText whether to insert a new link or update the existing one for this
    ''' material.
    ''' </summary>
    Private Function checkMat(ByRef matID As Integer) As Boolean
        '#############################################################
        'Purpose - return whether or not material has texture linked
        '#############################################################
        Dim rV As Boolean = False
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "Select count(MATID) FROM agMATERIALTEXTURES WHERE MATID = " & matID
        If FixNullInt(cmd.ExecuteScalar()) > 0 Then rV = True
        Return rV
    End Function
    ''' <summary>
    ''' Builds one batch with a statement for each checked material. A material that already has a
    ''' link gets an UPDATE to the selected texture; any other gets an INSERT with a fresh seed key.
    ''' Example: material 5 is already linked, material 7 is not, and texture 12 is selected; the
    ''' batch becomes "UPDATE ... SET TEXTID = 12 WHERE MATID = 5;INSERT ... VALUES (seed,7,12);".
    ''' </summary>
    Private Sub btnLinkMatToText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinkMatToText.Click
        '#############################################################
        'Purpose - to set material to Texture selected
        '#############################################################


        Dim linkTextID As Integer = GetID("SYSTEXTURE", "agTEXTURES", "STEXTNAME = '" & Replace(imgLB.SelectedValue & "", "'", "''") & "'", myDad)
        Dim cmdText As String = ""
        Dim i As Integer = 1
        Dim myArray As New Collection
        Dim cmd As New OleDbCommand
        myArray = getMatCollection()
        cmd.Connection = myDad.myOleConnection
        ' A VB Collection is indexed from 1, so the loop runs from 1 to Count.
        For i = 1 To myArray.Count


            If checkMat(myArray(i)) = False Then
                cmdText += "INSERT INTO agMATERIALTEXTURES (SYSMATTEXTURES, MATID, TEXTID) VALUES (" & GetNewSeed(myDad) & "," & myArray(i) & "," & linkTextID & ");"

            Else
                cmdText += "UPDATE agMATERIALTEXTURES SET TEXTID = " & linkTextID & " WHERE MATID = " & myArray(i) & ";"
            End If
        Next

        ' An empty batch means no checked entry resolved to a material key.
        If cmdText = "" Then
            cMsgBoxOK("OK", "Please select at least one material.", "Error", True, True)
            Return
        End If
        Try
            cmd.CommandText = cmdText
            ' The whole batch runs in one call; afterwards both grids are reloaded and keep their
            ' focused rows, so the link counts update.
            cmd.ExecuteScalar()
            popMatTextsGrid(grdViewMatTextures.FocusedRowHandle)
            popTextsGrid(grdViewTextures.FocusedRowHandle)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Checking or unchecking row 0 copies that state to every row, including row 0 itself.
    ''' Changing any other row while the selected item is past row 0 clears the SELECT ALL tick.
    ''' bAllMats is set around that change so that the handler's run for row 0 does not clear every
    ''' row.
    ''' </summary>
    Private Sub chLBMaterials_ItemCheck(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles chLBMaterials.ItemCheck
        If e.Index = 0 Then 'SELECT ALL
            If bAllMats = False Then
                If chLBMaterials.Items(0).CheckState = CheckState.Checked Then
                    For i As Integer = 0 To chLBMaterials.Items.Count - 1
                        chLBMaterials.Items(i).CheckState = CheckState.Checked
                    Next
                Else
                    For i As Integer = 0 To chLBMaterials.Items.Count - 1
                        chLBMaterials.Items(i).CheckState = CheckState.Unchecked
                    Next
                End If

            End If
        Else
            ' The SelectedIndex test matters while the SELECT ALL loop runs: row 0 is then the
            ' selected item, so the per-row changes made by the loop do not clear row 0 again.
            If e.Index > 0 And chLBMaterials.SelectedIndex > 0 Then
                bAllMats = True
                chLBMaterials.Items(0).CheckState = CheckState.Unchecked
                bAllMats = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up each checked description's SYSID, doubling single quotes in the lookup, and keeps
    ''' only keys above zero.
    ''' </summary>
    Public Function getMatCollection() As Collection
        '#############################################################
        'This function returns a collection of selected material types
        '###############################################################
        Dim rV As New Collection
        Dim i As Integer = 0
        Dim myID As Integer = 0
        For i = 0 To chLBMaterials.CheckedItems.Count - 1
            myID = GetID("SYSID", "s3MATERIALTYPE", "SDESCRIPTION = '" & Replace(chLBMaterials.CheckedItems.Item(i) & "", "'", "''") & "'", myDad)
            If myID > 0 Then rV.Add(myID)
        Next

        Return rV


    End Function


    ''' <summary>
    ''' Reads one field from the rows matching the WHERE text and saves it as binary to myFilename,
    ''' replacing any existing file. A keyset cursor is opened because ADO reports a real
    ''' RecordCount for it; a forward-only cursor reports -1. A null field leaves the file as it
    ''' was. No matching row shows a message instead.
    ''' </summary>
    Public Sub GetTextureFromDB(ByVal myField As String, ByVal myTable As String, ByVal myWhere As String, ByVal myFilename As String, ByRef myMain As frmBellerophon)
        '============================================================
        'Purpose: Opens record and gets image
        'Parameters:
        'Purpose:
        '============================================================
        Dim rs As New ADODB.Recordset
        Dim myStream As New ADODB.Stream
        Dim myStr As String = ""
        myStr = "SELECT " & myField & " FROM " & myTable & " WHERE " & myWhere
        rs.Open(myStr, myMain.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

        If rs.RecordCount > 0 Then
            Try
                If rs.Fields(myField).Value Is System.DBNull.Value Then
                Else
                    With myStream
                        .Type = ADODB.StreamTypeEnum.adTypeBinary
                        .Open()
                        .Write(rs.Fields(myField))
                        .SaveToFile(myFilename, ADODB.SaveOptionsEnum.adSaveCreateOverWrite)
                        .Close()
                    End With
                    myStream = Nothing
                End If
            Catch ex As Exception
            End Try
        Else
            cMsgBoxOK("Ok", "No File to Get.", "Error", False, False)
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Offers only .jpg files. The chosen file is stored in the image field of the row keyed by
    ''' textID, so a texture must be loaded first. After the store succeeds, the preview and the
    ''' image list are refreshed.
    ''' </summary>
    Public Sub changePicture()
        'dialog : a file dialog box
        myDialog.Filter = "Picture Files (*.jpg;)|*.jpg;"
        myDialog.Title = "Select the Image to Add"
        myDialog.InitialDirectory = cnstFILEPATH
        'show the file dialog screen : the user clicks on Ok
        If myDialog.ShowDialog() = DialogResult.OK And myDialog.FileName <> "" Then
            'try to read the image file
            Try
                'put the texture  image in the database
                PutFileIntoDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & textID, myDialog.FileName, myDad)

                'display texture image
                If hasImage(textID) = True Then
                    GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & textID, myDialog.FileName, myDad)
                    ' The preview loads from the chosen file's path, which GetTextureFromDB has
                    ' just rewritten with the stored bytes.
                    picTexture.ImageLocation = myDialog.FileName
                    picTexture.SizeMode = PictureBoxSizeMode.StretchImage
                    popTextures()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns true when another texture already uses the name. When tID is above 0 that row is
    ''' excluded, so an update that keeps its own name passes. The value bound to the placeholder is
    ''' the text box contents.
    ''' </summary>
    Public Function checkTextName(ByVal tName As String, Optional ByVal tID As Integer = 0) As Boolean
        '#########################################################
        'Purpose returns whether a text name exists
        '#########################################################
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "SELECT COUNT(STEXTNAME) FROM AGTEXTURES WHERE STEXTNAME = ?"
        cmd.Parameters.AddWithValue("@STEXTNAME", txtTextName.Text & "")
        If tID > 0 Then
            ' The text is added after the ? placeholder; OleDb parameters are bound by position,
            ' so the one parameter still fills it.
            cmd.CommandText += " AND SYSTEXTURE <> " & tID
        End If

        If FixNullInt(cmd.ExecuteScalar()) > 0 Then Return True Else Return False

    End Function
    ''' <summary>
    ''' The button caption selects the mode. "Add Texture" inserts a row with a new seed key;
    ''' "Update" rewrites the name and colours of textID. A new texture starts with a copy of the
    ''' image of the texture named Blank, passed through Blank.jpg on disk. The form then switches
    ''' to update mode for the new row.
    ''' </summary>
    Private Sub btnAddTexture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTexture.Click
        Dim cmdText As String = ""
        Dim cmd As New OleDbCommand
        Dim purge As Boolean = False
        cmd.Connection = myDad.myOleConnection

        If btnAddTexture.Text = "Add Texture" Then
            If txtTextName.Text <> "" Then
                If checkTextName(txtTextName.Text) = False Then
                    bLoading = True
                    textID = GetNewSeed(myDad)
                    ' Colours are stored as signed ARGB integers: Color.Transparent (A=0,
                    ' R=G=B=255) is stored as 16777215, and Black as -16777216. The default flag
                    ' is written as the checkbox's text, True or False.
                    cmd.CommandText = "INSERT INTO AGTEXTURES (SYSTEXTURE, STEXTNAME, COLID1, COLID2, bDEFAULT) VALUES (" & textID & ",'" & CheckString(txtTextName.Text) & "'," & col1.Color.ToArgb & "," & col2.Color.ToArgb & ", '" & chDEFTexture.Checked & "')"
                    Try
                        cmd.ExecuteScalar()
                        cmd.CommandText = "SELECT COUNT(SYSTEXTURE) FROM AGTEXTURES"
                        ' A count of 1 means this insert was the first texture, so it becomes the
                        ' default even if the box is unticked.
                        If FixNullInt(cmd.ExecuteScalar()) = 1 Or chDEFTexture.Checked = True Then setDefTexture()
                        popTextsGrid()
                        popMatTextsGrid()
                        If purge = True Then
                            chDEFTexture.CheckState = CheckState.Checked
                        End If

                        Dim myText As Integer = GetID("SYSTEXTURE", "AGTEXTURES", "STEXTNAME = 'Blank'", myDad)
                        GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & myText, cnstFILEPATH & "Blank.jpg", myDad)
                        PutFileIntoDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & textID, cnstFILEPATH & "Blank.jpg", myDad)
                        picTexture.ImageLocation = cnstFILEPATH & "Blank.jpg"
                        picTexture.SizeMode = PictureBoxSizeMode.StretchImage
                        btnAddTextureImage.Text = "Amend Image"
                        btnAddTextureImage.Enabled = True
                        btnAddTexture.Text = "Update"
                        popTextures()
                    Catch ex As Exception
                        cMsgBoxOK("OK", ex.Message, "Error", True, True)
                        ' Any failure shows the message and returns the form to add mode.
                        resetScreen()
                    End Try
                    bLoading = False
                Else
                    cMsgBoxOK("OK", "There is already a texture with that name, please try another name.", "Error", True, True)
                    Return
                End If
            Else
                cMsgBoxOK("OK", "You haven't entered a name for the texture.", "Error", True, True)
                Return
            End If
        Else
            If txtTextName.Text = "" Then
                cMsgBoxOK("OK", "You haven't entered a name for the texture.", "Error", True, True)
                Return
            End If
            ' The name check excludes textID's own row, so renaming a texture to its current name
            ' is allowed.
            If checkTextName(txtTextName.Text, textID) = False Then
                bLoading = True
                cmdText = "UPDATE AGTEXTURES SET STEXTNAME = '" & CheckString(txtTextName.Text) & "', COLID1 = " & col1.Color.ToArgb & ", COLID2 = " & col2.Color.ToArgb
                cmdText += " WHERE SYSTEXTURE = " & textID

                cmd.CommandText = cmdText


                Try
                    cmd.ExecuteScalar()
                    popTextsGrid(grdViewTextures.FocusedRowHandle)
                    popTextures()
                    popMatTextsGrid(grdViewMatTextures.FocusedRowHandle)
                Catch ex As Exception

                End Try
                bLoading = False
            Else
                cMsgBoxOK("OK", "There is already a texture with that name, please try another name.", "Error", True, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Converts the stored ARGB integers into Color values in Col1 and Col2; the table must already
    ''' contain those two columns. Example: COLID1 = -16777216 gives opaque black.
    ''' </summary>
    Public Function addColours(ByVal dtTexts As DataTable) As DataTable
        Dim col1C As System.Drawing.Color
        Dim col2C As System.Drawing.Color
        Dim i As Integer = 0
        Dim dRow As DataRow
        For i = 0 To dtTexts.Rows.Count - 1
            dRow = dtTexts.Rows(i)
            col1C = System.Drawing.Color.FromArgb(FixNullInt(dRow("COLID1")))
            col2C = System.Drawing.Color.FromArgb(FixNullInt(dRow("COLID2")))
            dRow("Col1") = col1C
            dRow("Col2") = col2C
        Next
        Return dtTexts
    End Function

    Public Sub colourCells()
        Dim i As Integer = 0
        Dim dRow As DataRow
        For i = 0 To grdViewTextures.RowCount - 1
            dRow = grdViewTextures.GetDataRow(i)

        Next
    End Sub
    ''' <summary>
    ''' A left join with COUNT keeps textures that have no links, showing 0 materials. The two empty
    ''' string columns are placeholders whose cells RowCellStyle paints with the colours from the
    ''' hidden Shading and Font columns. bLoading is held so that setting focus here does not
    ''' trigger getTextureInfo.
    ''' </summary>
    Public Sub popTextsGrid(Optional ByVal rHandle As Integer = -1)
        '============================================================
        'Purpose: Sets and refreshes the grid data
        'Parameters:
        'Purpose:
        '============================================================
        bLoading = True
        Dim sql As String
        Dim da As OleDbDataAdapter
        Dim i As Integer = 0
        Dim dt As DataTable
        ' Every non-aggregate column appears in the GROUP BY below, which the aggregate query
        ' requires.
        sql = "SELECT     sysTexture, agTEXTURES.sTextName AS [Texture Name], COUNT(agMATERIALTEXTURES.MATID) AS [Number of Materials], COLID1 as [Shading],COLID2 as [Font], '' as [Shading Colour], '' as [Font Colour], bDefault as [Default Texture]"

        sql += " FROM         agTEXTURES LEFT OUTER JOIN"
        sql += " agMATERIALTEXTURES ON agTEXTURES.sysTexture = agMATERIALTEXTURES.textID"
        sql += " GROUP BY sysTexture, agTEXTURES.sTextName, COLID1, COLID2, bDefault"
        sql += " ORDER BY STEXTNAME"
        dt = New DataTable
        da = New System.Data.OleDb.OleDbDataAdapter(sql, myDad.myOleConnection)


        da.Fill(dt)
        For i = 0 To dt.Columns.Count - 1
            ' Every column is made read-only except Default Texture, so that checkbox is the only
            ' value a user can edit in the grid.
            dt.Columns(i).ReadOnly = True
        Next
        dt.Columns("Default Texture").ReadOnly = False
        grdTexture.DataSource = dt
        grdViewTextures.Columns("sysTexture").Visible = False
        grdViewTextures.Columns("Shading").Visible = False
        grdViewTextures.Columns("Font").Visible = False

        grdViewTextures.Columns("Number of Materials").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near

        ' A restored row handle means a texture is loaded, so its image and delete buttons are
        ' enabled; without one, nothing is selected and they are disabled.
        If rHandle > -1 Then
            grdViewTextures.FocusedRowHandle = rHandle
            grdViewTextures.SelectRow(rHandle)
            btnAddTextureImage.Enabled = True
            btnDeleteTexture.Enabled = True
        Else
            grdViewTextures.UnselectRow(0)
            btnAddTextureImage.Enabled = False
            btnDeleteTexture.Enabled = False
        End If

        ' For users outside the I.T. department, the six built-in names are locked. The test reads
        ' the name in the text box, and its result replaces the button states set just above.
        If (FixNull(txtTextName.Text) = "Wood" Or FixNull(txtTextName.Text) = "Steel" Or FixNull(txtTextName.Text) = "Metal" Or FixNull(txtTextName.Text) = "Glass" Or FixNull(txtTextName.Text) = "Water" Or FixNull(txtTextName.Text) = "Blank") And myDad.UserDept <> "I.T." Then
            txtTextName.Properties.ReadOnly = True
            btnAddTexture.Enabled = False
            btnDeleteTexture.Enabled = False
            btnAddTextureImage.Enabled = False
            col1.Enabled = False
        Else
            txtTextName.Properties.ReadOnly = False
            btnAddTexture.Enabled = True
            btnDeleteTexture.Enabled = True
            btnAddTextureImage.Enabled = True
            col1.Enabled = True
        End If

        bLoading = False
    End Sub


    Private Sub grdViewTextures_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewTextures.CellValueChanged
        If e.Column.Name = "Default Texture" And Not bLoading = True And e.Value = True Then
        End If
    End Sub
    ''' <summary>
    ''' Keeps exactly one default row. Ticking a row clears the flag on every other row. Unticking
    ''' is undone when a temporary filter on the flag leaves no rows, that is, when this was the
    ''' last default. setDefTexture and getTextureInfo then run for any edited column while not
    ''' loading.
    ''' </summary>
    Private Sub grdViewTextures_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles grdViewTextures.CellValueChanging
        Dim dRow As DataRow
        Dim i As Integer = 0
        If Not bLoading = True Then
            If e.Column.Name = "colDefaultTexture" Then
                dRow = grdViewTextures.GetDataRow(e.RowHandle)
                textID = dRow.Item("sysTexture")

                If e.Value = True Then
                    For i = 0 To grdViewTextures.RowCount - 1
                        If Not i = e.RowHandle Then
                            dRow = grdViewTextures.GetDataRow(i)
                            dRow.Item("Default Texture") = False
                        End If
                    Next

                    grdViewTextures.UpdateCurrentRow()
                Else

                    dRow = grdViewTextures.GetDataRow(e.RowHandle)
                    textID = dRow.Item("sysTexture")
                    ' The filter changes RowCount, so a count of 0 here means no row is still
                    ' flagged as the default; the filter is cleared straight afterwards.
                    grdViewTextures.ActiveFilterString = "[Default Texture] = True"
                    If grdViewTextures.RowCount = 0 Then dRow.Item("Default Texture") = True
                    grdViewTextures.ActiveFilterString = ""
                End If
                grdViewTextures.ActiveFilterString = ""
            End If
            setDefTexture()
            getTextureInfo()
        End If
    End Sub
    ''' <summary>
    ''' The two colour columns are painted with the ARGB value from the matching hidden column, with
    ''' the same back and fore colour. Example: a Shading text of "-16777216" paints the cell black.
    ''' In other columns, rows with one of the six built-in names are shaded salmon.
    ''' </summary>
    Private Sub grdViewTextures_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles grdViewTextures.RowCellStyle

        If e.Column.FieldName = "Shading Colour" Then
            Dim cID As Integer = FixNull(sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Shading")))
            e.Appearance.BackColor = System.Drawing.Color.FromArgb(cID)
            e.Appearance.ForeColor = System.Drawing.Color.FromArgb(cID)
        ElseIf e.Column.FieldName = "Font Colour" Then
            Dim cID As Integer = FixNull(sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Font")))
            e.Appearance.BackColor = System.Drawing.Color.FromArgb(cID)
            e.Appearance.ForeColor = System.Drawing.Color.FromArgb(cID)
        Else
            Dim myStr As String = FixNull(sender.GetRowCellDisplayText(e.RowHandle, sender.Columns("Texture Name")))
            If FixNull(myStr) = "Wood" Or FixNull(myStr) = "Steel" Or FixNull(myStr) = "Metal" Or FixNull(myStr) = "Glass" Or FixNull(myStr) = "Water" Or FixNull(myStr) = "Blank" Then
                e.Appearance.BackColor = System.Drawing.Color.Salmon
            End If
        End If

    End Sub
    ''' <summary>
    ''' For each row that has an image, reads it through the temp file into a Bitmap. Editing is
    ''' turned off for the loop and turned back on after it.
    ''' </summary>
    Public Sub getImages()
        Dim myIndex As Integer = 0
        Dim cellImg As Image = Nothing
        grdViewTextures.OptionsBehavior.Editable = False
        For myIndex = 0 To grdViewTextures.RowCount - 1
            cellImg = Nothing
            Dim dRow As DataRow = grdViewTextures.GetDataRow(myIndex)
            Try
                If hasImage(CInt(dRow("sysTexture"))) = True Then
                    GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & dRow("sysTexture"), cnstFILEPATH & "s3TmpImg2.tmp", myDad)
                    Using fsImg As New FileStream(cnstFILEPATH & "s3TmpImg2.tmp", FileMode.Open, FileAccess.Read)
                        Using tmpImg As Image = Image.FromStream(fsImg)
                            cellImg = New Bitmap(tmpImg)
                        End Using
                    End Using
                End If
            Catch ex As Exception
            End Try


        Next
        grdViewTextures.OptionsBehavior.Editable = True
    End Sub
    ''' <summary>
    ''' Copies the focused row into the editor controls, sets textID, loads the image, and switches
    ''' the buttons to update mode. bLoading is held while the checkbox is set so its handler does
    ''' not write a default. For users outside the I.T. department, the built-in names are then
    ''' locked.
    ''' </summary>
    Public Sub getTextureInfo()
        Dim dRow As DataRow
        If grdViewTextures.RowCount > 0 And grdViewTextures.FocusedRowHandle > -1 Then
            bLoading = True
            dRow = grdViewTextures.GetDataRow(grdViewTextures.FocusedRowHandle)
            textID = dRow("sysTexture")
            txtTextName.Text = FixNull(dRow("Texture Name"))
            ' Shading and Font are the hidden ARGB integer columns from popTextsGrid.
            col1.Color = System.Drawing.Color.FromArgb(dRow("Shading"))
            col2.Color = System.Drawing.Color.FromArgb(dRow("Font"))
            chDEFTexture.Checked = FixNullBool(dRow("Default Texture"))

            Try
                If hasImage(textID) = True Then
                    GetTextureFromDB("iTEXTURE", "AGTEXTURES", "SYSTEXTURE = " & textID, cnstFILEPATH & "s3TmpImg2.tmp", myDad)
                    picTexture.ImageLocation = cnstFILEPATH & "s3TmpImg2.tmp"
                    picTexture.SizeMode = PictureBoxSizeMode.StretchImage
                End If
            Catch ex As Exception
            End Try
            btnAddTexture.Text = "Update"
            btnAddTextureImage.Text = "Amend Image"
            btnAddTextureImage.Enabled = True
            btnDeleteTexture.Enabled = True
            bLoading = False
            If (FixNull(dRow("Texture Name")) = "Wood" Or FixNull(dRow("Texture Name")) = "Steel" Or FixNull(dRow("Texture Name")) = "Metal" Or FixNull(dRow("Texture Name")) = "Glass" Or FixNull(dRow("Texture Name")) = "Water" Or FixNull(dRow("Texture Name")) = "Blank") And myDad.UserDept <> "I.T." Then
                txtTextName.Properties.ReadOnly = True
                btnAddTexture.Enabled = False
                btnDeleteTexture.Enabled = False
                btnAddTextureImage.Enabled = False
                col1.Enabled = False
                col2.Enabled = False
            Else
                txtTextName.Properties.ReadOnly = False
                btnAddTexture.Enabled = True
                btnDeleteTexture.Enabled = True
                btnAddTextureImage.Enabled = True
                col1.Enabled = True
                col2.Enabled = True
            End If
        Else
            btnAddTextureImage.Enabled = False
            btnDeleteTexture.Enabled = False
        End If
    End Sub
    Private Sub grdViewTextures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewTextures.Click
        getTextureInfo()

    End Sub
    Private Sub grdViewTextures_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdViewTextures.FocusedRowChanged
        ' Skipped while loading, because popTextsGrid and resetScreen move the focus themselves.
        If bLoading = False Then getTextureInfo()

    End Sub

    Private Sub btnAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTextureImage.Click
        changePicture()
    End Sub
    ''' <summary>
    ''' Clears the parent's open flag for this screen and removes its registration under this form's
    ''' Tag. Each step has its own Try, so a failure in the first still lets the second run.
    ''' </summary>
    Private Sub frmStockTexture_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            myDad.bStockTexture = False
        Catch ex As Exception
        End Try
        Try

            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns the form to add mode with no texture loaded. bLoading prevents the focus and
    ''' checkbox changes from reloading a row or writing a default.
    ''' </summary>
    Public Sub resetScreen()
        '#########################################################
        'Put the screen back to the status upon loading
        '#########################################################
        bLoading = True
        grdViewTextures.UnselectRow(grdViewTextures.FocusedRowHandle)
        grdViewTextures.FocusedRowHandle = -1
        chDEFTexture.CheckState = CheckState.Unchecked
        textID = 0
        txtTextName.Text = ""
        btnAddTextureImage.Text = "Add Image"
        btnAddTexture.Text = "Add Texture"
        txtTextName.Properties.ReadOnly = False
        ' These colours match the ones set at load, so a new texture starts with the same
        ' defaults.
        col1.Color = System.Drawing.Color.Transparent
        col2.Color = System.Drawing.Color.Black
        picTexture.Image = Nothing
        btnAddTexture.Enabled = True
        btnAddTextureImage.Enabled = False
        btnDeleteTexture.Enabled = False
        col1.Enabled = True
        col2.Enabled = True
        bLoading = False
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearTexture.Click
        resetScreen()
    End Sub

    ''' <summary>
    ''' Works only while a texture is loaded. A texture that is still linked is refused and the
    ''' number of links is reported. Otherwise, when the confirmation dialog returns 1, the links
    ''' and then the texture row are deleted in one batch, the lists are reloaded, and the form is
    ''' cleared.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTexture.Click
        Dim cmdText As String = ""
        Dim cmd As New OleDbCommand
        Dim rV As Integer = 0
        cmd.Connection = myDad.myOleConnection

        If textID > 0 Then
            cmdText = GetText("sTextName", "agTextures", "sysTexture = " & textID, myDad)
            cmd.CommandText = "SELECT COUNT(TEXTID) FROM agMATERIALTEXTURES WHERE TEXTID = " & textID
            rV = FixNullInt(cmd.ExecuteScalar())

            If rV > 0 Then
                cMsgBoxOK("OK", "You cannot remove this texture as it is assigned to " & rV & " materials.", "Cannot remove texture", True, True)
            Else
                If cMsgBox("OK", "Cancel", "Please confirm that you wish to remove the texture " & cmdText & ".", "Confirm Removal", False, False) = 1 Then
                    cmd.CommandText = "DELETE FROM AGMATERIALTEXTURES WHERE TEXTID = " & textID & ";"
                    cmd.CommandText += " DELETE FROM AGTEXTURES WHERE SYSTEXTURE = " & textID
                    Try
                        cmd.ExecuteScalar()
                        popTextsGrid()
                        popTextures()
                        popMatTextsGrid()
                        ' Clicking the clear button in code runs resetScreen through that button's
                        ' handler.
                        btnClearTexture.PerformClick()
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The editor-checkbox version of the single-default rule in CellValueChanging, applied to the
    ''' focused row, followed by writing the default to the database.
    ''' </summary>
    Private Sub chDEFTexture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chDEFTexture.CheckedChanged
        Dim dRow As DataRow
        Dim i As Integer = 0
        If Not bLoading = True And grdViewTextures.RowCount > 0 And grdViewTextures.FocusedRowHandle > -1 Then
            dRow = grdViewTextures.GetDataRow(grdViewTextures.FocusedRowHandle)
            textID = dRow.Item("sysTexture")
            If chDEFTexture.Checked = True Then
                For i = 0 To grdViewTextures.RowCount - 1
                    If Not i = grdViewTextures.FocusedRowHandle Then
                        dRow = grdViewTextures.GetDataRow(i)
                        dRow.Item("Default Texture") = False
                    End If
                Next

                grdViewTextures.UpdateCurrentRow()
            Else

                dRow = grdViewTextures.GetDataRow(grdViewTextures.FocusedRowHandle)
                textID = dRow.Item("sysTexture")
                grdViewTextures.ActiveFilterString = "[Default Texture] = True"
                If grdViewTextures.RowCount = 0 Then dRow.Item("Default Texture") = True
                grdViewTextures.ActiveFilterString = ""

            End If
            grdViewTextures.ActiveFilterString = ""
            setDefTexture()
        End If
    End Sub


    ''' <summary>
    ''' A two-statement batch flags textID as 'TRUE' and every other row as 'FALSE', then reloads
    ''' the grid and ticks the checkbox. If that tick changes the box, chDEFTexture_CheckedChanged
    ''' calls back here once; the second pass finds the box already ticked, so it raises no further
    ''' event.
    ''' </summary>
    Public Sub setDefTexture()
        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = "UPDATE AGTEXTURES SET BDEFAULT = 'TRUE' WHERE SYSTEXTURE = " & textID & _
        ";UPDATE AGTEXTURES SET BDEFAULT = 'FALSE' WHERE SYSTEXTURE <> " & textID

        Try
            cmd.ExecuteScalar()
            popTextsGrid(grdViewTextures.FocusedRowHandle)
            chDEFTexture.Checked = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the hovered control's Text as the help title. If reading Text fails or it is empty,
    ''' "Help" is used. The form name and control name are passed to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim c1 As String
        Try
            c1 = sender.text
        Catch ex As Exception
            c1 = "Help"
        End Try
        If c1 = "" Then c1 = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, c1, Nothing)

    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, attaching the hover handler to children before their
    ''' parent, so every nested control gets it. Running it a second time would attach the handler
    ''' twice.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrl As Control

        For Each ctrl In ParentCont.Controls
            If ctrl.Controls.Count > 0 Then
                ItterateControls(ctrl)
            End If
            Try
                AddHandler ctrl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try

        Next
    End Sub
    ''' <summary>
    ''' Connects hover help and sets the same starting colours that resetScreen uses.
    ''' </summary>
    Private Sub frmMachineManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
        col1.Color = System.Drawing.Color.Transparent
        col2.Visible = True
        col2.Color = System.Drawing.Color.Black
    End Sub

    ''' <summary>
    ''' A disabled add/update button marks a protected texture, so typing only shows a warning; the
    ''' key itself is not cancelled, and the ReadOnly text box stops the edit.
    ''' </summary>
    Private Sub txtTextName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTextName.KeyDown
        If Not btnAddTexture.Enabled = True Then
            cMsgBoxOK("OK", "This texture cannot be edited or deleted.", "Read Only Texture", True, True)
            Return
        End If
    End Sub


End Class
