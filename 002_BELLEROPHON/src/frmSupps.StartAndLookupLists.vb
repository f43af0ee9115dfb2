' Startup and teardown for the supplier form. FormStart sizes the splitter, fills the title,
' currency and country drop-downs from lookup tables, and embeds the document form in the
' documents tab. It then loads the supplier with the lowest code and calls ShowDetails. Load
' attaches hover help to every nested control. On disposal it clears the bSuppliers flag on mymum
' and mymum2 and deletes the user-screen entry keyed by the form's Tag.
Partial Public Class frmSupps
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each cleanup step has its own Try, so a failure in one still lets the later steps run.
    ''' </summary>
    Private Sub frmSupps_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            mymum.bSuppliers = False
        Catch ee As Exception

        End Try
        Try
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ee As Exception

        End Try
        Try
            mymum2.bSuppliers = False
        Catch ee As Exception

        End Try
    End Sub

    Public Sub FormStart()
        ' This gives Panel2 exactly its minimum width. For example, a width of 1000 with a MinSize
        ' of 250 puts the splitter at 750.
        Me.SplitContainerControl1.SplitterPosition = (Me.SplitContainerControl1.Width - Me.SplitContainerControl1.Panel2.MinSize)
        PopTitles(cboxTitle1)
        ' cboxTitle2 copies cboxTitle1's items instead of querying again, so PopTitles must run
        ' first.
        cboxTitle2.Properties.Items.AddRange(cboxTitle1.Properties.Items)
        PopCurrencies()
        PopCountries()
        popDocsTab()
        GetFirstRec()
    End Sub

    Private Sub PopTitles(ByVal myComboBox As DevExpress.XtraEditors.ComboBoxEdit)
        Dim rsT As ADODB.Recordset
        Dim strSQL As String = ""
        rsT = New ADODB.Recordset
        strSQL = "SELECT * FROM s3TITLES"
        ' Cursor type 1 (keyset) makes RecordCount usable. An empty table leaves the combo
        ' cleared.
        rsT.Open(strSQL, myDad.myConnection, 1, ADODB.LockTypeEnum.adLockUnspecified)
        myComboBox.Properties.Items.Clear()
        If rsT.RecordCount > 0 Then
            rsT.MoveFirst()
            While rsT.EOF = False
                ' There is no ORDER BY here, so titles appear in whatever order the table returns
                ' them.
                myComboBox.Properties.Items.Add(rsT.Fields("TITLE").Value)
                rsT.MoveNext()
            End While
        End If
        rsT.Close()
    End Sub
    Private Sub PopCurrencies()
        Dim rsT As ADODB.Recordset
        Dim strSQL As String = ""
        rsT = New ADODB.Recordset
        strSQL = "SELECT * FROM agCURRENCIES ORDER BY sABBR ASC"
        rsT.Open(strSQL, myDad.myConnection, 1, ADODB.LockTypeEnum.adLockUnspecified)
        cboxCurrency.Properties.Items.Clear()
        If rsT.RecordCount > 0 Then
            rsT.MoveFirst()
            While rsT.EOF = False
                cboxCurrency.Properties.Items.Add(rsT.Fields("sABBR").Value)
                rsT.MoveNext()
            End While
        End If
        rsT.Close()
    End Sub
    Private Sub PopCountries()
        Dim rsT As ADODB.Recordset
        Dim strSQL As String = ""
        rsT = New ADODB.Recordset
        strSQL = "SELECT * FROM s3COUNTRYCODES ORDER BY cCODE ASC"
        rsT.Open(strSQL, myDad.myConnection, 1, ADODB.LockTypeEnum.adLockUnspecified)
        cboxCountryCode.Properties.Items.Clear()
        If rsT.RecordCount > 0 Then
            rsT.MoveFirst()
            While rsT.EOF = False
                cboxCountryCode.Properties.Items.Add(rsT.Fields("cCODE").Value)
                rsT.MoveNext()
            End While
        End If
        rsT.Close()
    End Sub

    Public Sub popDocsTab()
        ' The embedded form gets this form, the connection holder and a "Suppliers" category.
        ' linkID is set from whatever txtSuppCode holds at this moment.
        frmDoc.myMumSuppliers = Me
        frmDoc.myDad = myDad
        frmDoc.docCategory = "Suppliers"
        frmDoc.linkID = txtSuppCode.Text
        frmDoc.TopLevel = False
        frmDoc.Visible = True
        frmDoc.Dock = DockStyle.Fill
        frmDoc.BringToFront()
        frmDoc.popDocGrid("")
        xtpSuppDocs.Controls.Add(frmDoc)
        ' popDocGrid runs first so the count is current. For example, 3 grid rows gives "Supplier
        ' Documents(3)".
        xtpSuppDocs.Text = "Supplier Documents(" & frmDoc.grdDocsView.RowCount & ")"
    End Sub

#Region "show help on entry to each control"
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim senderName As String
        Try
            ' sender is late-bound. A control without a Text property falls back to "Help", and so
            ' does an empty caption.
            senderName = sender.text
        Catch ex As Exception
            senderName = "Help"
        End Try
        If senderName = "" Then senderName = "Help"
        ShowHelp(Me.Name, sender.Name, myDad, senderName, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim ctrlThis As Control
        For Each ctrlThis In ParentCont.Controls
            ' Recursion reaches every nested child. Containers also get the handler themselves.
            If ctrlThis.Controls.Count > 0 Then ItterateControls(ctrlThis)
            Try
                AddHandler ctrlThis.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try

        Next
    End Sub
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ItterateControls(Me)
    End Sub

#End Region

    Private Sub GetFirstRec()
        Dim sSQL As String
        Dim rsA As New ADODB.Recordset

        sSQL = "SELECT TOP 1 * FROM s3SUPPLIERS ORDER BY sCODE ASC"
        rsA.Open(sSQL, myDad.myConnection, 1, ADODB.LockTypeEnum.adLockUnspecified)
        Try
            ' MoveFirst is wrapped because it raises on an empty recordset. The RecordCount check
            ' then skips the field reads.
            rsA.MoveFirst()
        Catch ex As Exception

        End Try
        If rsA.RecordCount > 0 Then
            Me.lblSYSID.Text = rsA.Fields("SYSID").Value
            lblSUPPCODE.Text = rsA.Fields("sCODE").Value
            ' The current record number comes from SYSID, not the supplier code. ShowDetails still
            ' runs when no supplier row exists.
            myCurrentRecNo = CInt(Me.lblSYSID.Text)
        End If
        rsA.Close()
        ShowDetails()
    End Sub

End Class
