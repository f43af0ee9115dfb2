' Lists staff who can sell and lets the user assign one of them a random six-letter security code,
' stored as a new unused row in s3SECCODES. myDad supplies the shared OleDb connection that both
' the staff query and the insert use, so it must be set before FormLoad runs. Pressing the code
' box's button generates a code and enables Assign. Clearing the box disables Assign again. On
' load, every control gets a hover handler for help, and on disposal the form clears myMum's flag
' and deregisters its screen.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls

Public Class frmSecCodes
    Public myDad As BELLEROPHON.frmBellerophon
    Public myMum As BELLEROPHON.frmSalesOrds

    Private Sub frmSecCodes_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each step has its own Try so that a missing myMum cannot stop the screen from being
        ' deregistered.
        Try
            myMum.bSecCodes = False
        Catch ex As Exception
        End Try
        Try
            s3GBCode.DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub FormLoad()
        PopStaff()
    End Sub

    Private Sub btnAssignCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignCode.Click

        ' A negative focused row handle means no data row is selected.
        If gvStaff.FocusedRowHandle >= 0 = False Then s3GBCode.cMsgBoxOK("Ok", "There is no staff member selected.", "Information", False, False) : Exit Sub
        If txtSecCode.Text = "" Then s3GBCode.cMsgBoxOK("Ok", "You must generate a security code first.", "Information", False, False) : Exit Sub

        Dim cmd As New OleDb.OleDbCommand
        Dim sql As String
        Dim sStaffKey As String

        sStaffKey = gvStaff.GetRowCellValue(gvStaff.FocusedRowHandle, "ID").ToString
        ' OleDb binds the ? placeholders by position, not by name, so the AddWithValue calls must
        ' stay in column order.
        sql = "INSERT INTO s3SECCODES (SYSID,sSTAFFID,sCODE,sUSED) VALUES (?,?,?,'False')"
        cmd.Parameters.AddWithValue("@SYSID", s3GBCode.GetNewSeed(myDad))
        cmd.Parameters.AddWithValue("@sSTAFFID", sStaffKey)
        cmd.Parameters.AddWithValue("@sCODE", txtSecCode.Text)
        Try
            cmd.CommandText = sql
            cmd.Connection = myDad.myOleConnection
            cmd.ExecuteScalar()
            ' Clearing the text fires txtSecCode_EditValueChanged, which disables Assign until a
            ' new code is generated.
            txtSecCode.Text = ""
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("Ok", "Error assigning the security code.", "Error", False, False)
            Exit Sub
        End Try


    End Sub

    Private Sub PopStaff()
        Dim sql As String = "", da As OleDb.OleDbDataAdapter, dt As DataTable

        ' The ID alias is read by btnAssignCode_Click and hidden below, so the aliases must match
        ' the column names used there. The LEFT JOIN keeps staff who have no department, leaving
        ' Dept empty.
        sql = "SELECT s3STAFF.SYSID AS ID, s3STAFF.FORENAME + ' ' + s3STAFF.SURNAME AS [Staff Member], s3STAFFDEPARTMENTS.DEPARTMENT AS Dept "
        sql += "FROM s3STAFF LEFT OUTER JOIN "
        sql += "s3STAFFDEPARTMENTS ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID "
        sql += "WHERE (s3STAFF.CANSELL = 'true') "
        sql += "ORDER BY s3STAFF.FORENAME, s3STAFF.SURNAME"

        da = New OleDb.OleDbDataAdapter(sql, myDad.myOleConnection)
        dt = New DataTable("Staff")
        da.Fill(dt)

        gcStaff.DataSource = dt

        gvStaff.Columns("ID").Visible = False
        gvStaff.Columns("Staff Member").Width = 140
        gvStaff.Columns("Dept").Width = 120

    End Sub

    Private Function SecureNext(ByVal rng As System.Security.Cryptography.RandomNumberGenerator, ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        ' Results fall in minValue to maxValue - 1. For example, 65 to 91 gives a range of 26 and
        ' the letters A to Z.
        Dim range As UInteger = CUInt(maxValue - minValue)
        Dim buffer(3) As Byte
        ' Draws at or above limit are redrawn so every result is equally likely; for a range of
        ' 26, 4294967295 Mod 26 = 21, so limit is 4294967274.
        Dim limit As UInteger = UInteger.MaxValue - (UInteger.MaxValue Mod range)
        Dim value As UInteger
        Do
            rng.GetBytes(buffer)
            value = BitConverter.ToUInt32(buffer, 0)
        Loop While value >= limit
        ' A draw of 4294967273, below the limit for a range of 26, gives 4294967273 Mod 26 = 20,
        ' and 65 + 20 = 85, which is "U".
        Return minValue + CInt(value Mod range)
    End Function

    Private Sub txtSecCode_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSecCode.ButtonClick

        Dim rnd As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim i, icode As Integer

        ' Every pass overwrites the text with six fresh letters, so the code left in the box is
        ' the one from the last of the 101 passes.
        For i = 0 To 100
            icode = SecureNext(rnd, 65, 91)
            txtSecCode.Text = Chr(icode)
            icode = SecureNext(rnd, 65, 91)
            txtSecCode.Text = txtSecCode.Text & Chr(icode)
            icode = SecureNext(rnd, 65, 91)
            txtSecCode.Text = txtSecCode.Text & Chr(icode)
            icode = SecureNext(rnd, 65, 91)
            txtSecCode.Text = txtSecCode.Text & Chr(icode)
            icode = SecureNext(rnd, 65, 91)
            txtSecCode.Text = txtSecCode.Text & Chr(icode)
            icode = SecureNext(rnd, 65, 91)
            txtSecCode.Text = txtSecCode.Text & Chr(icode)
        Next
        rnd.Dispose()

        btnAssignCode.Enabled = True

    End Sub

    Private Sub txtSecCode_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecCode.EditValueChanged
        If Trim(txtSecCode.Text) = "" Then btnAssignCode.Enabled = False
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        PopStaff()
    End Sub


    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        '... get help topic
        Dim helptopic As String
        Try
            ' sender is typed Object, so this is a late-bound lookup. Controls without a Text
            ' property fall back to "Help", as do those whose text is empty.
            helptopic = sender.text
        Catch
            helptopic = "Help"
        End Try
        If helptopic = "" Then helptopic = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, helptopic, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        Dim ObjCont As System.Windows.Forms.Control
        For Each ObjCont In ParentCont.Controls

            '... recurse to itterate all controls (on tabs too)...
            If ObjCont.Controls.Count > 0 Then ItterateControls(ObjCont)

            Try
                '... associate event...
                AddHandler ObjCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception
                '... do nothing...
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Wiring happens once here, so controls added after load get no hover help.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '... tell each control when the mouse is in it so we can help with it
        ItterateControls(Me)       'recursive sub
    End Sub
End Class
