' Shows the batches queued on one saw over a recent date window, one row per batch with its
' colours, parts still to cut and a cutting status, plus totals for the whole list. RefreshList
' reads the batches through an ADODB recordset on myDad.myConnection, and for each batch runs a
' second query on myDad.myOleConnection to join its colour names. Saw, machineName and myDad must
' be set before formstart is called. On load, every control gets a hover handler that opens help
' for that control.
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Math
Imports DevExpress.XtraEditors
Public Class frmBatchQueues
    Public machineName As String = ""
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon
    Public Saw As Integer = 0
    Public Sub formstart()
        RefreshList()
    End Sub
    ''' <summary>
    ''' Clears and rebuilds the list each time, so calling it again refreshes the rows rather than
    ''' adding to them.
    ''' </summary>
    Public Sub RefreshList()
        Dim lb As ListView = Nothing
        lb = lbBatchShed
        lb.Items.Clear()
        Dim lastDate As Date = Today
        Dim firstDate As Date = Today
        ' On a Monday the window starts on the Thursday before (four days back), and on a Tuesday
        ' it also starts on that Thursday (five days back). On any other day it starts yesterday.
        ' Both ends are inclusive and run through today.
        If lastDate.DayOfWeek = DayOfWeek.Monday Then
            firstDate = Today.AddDays(-4)
        ElseIf lastDate.DayOfWeek = DayOfWeek.Tuesday Then
            firstDate = Today.AddDays(-5)
        Else
            firstDate = Today.AddDays(-1)
        End If
        Dim parts As Integer = 0
        Dim cut As Integer = 0
        Dim SQL As String = "SELECT DISTINCT a.BATCHNO,a.BATCHSEQ " & _
        ",CONVERT(char(11),(SELECT top 1 DATEADDED from s3SAWLIST b WHERE b.BATCHNO=a.BATCHNO),106) AS dDATE " & _
        ",CONVERT(char(8),(SELECT top 1 TIMEADDED from s3SAWLIST b WHERE b.BATCHNO=a.BATCHNO),108) AS dTIME " & _
        ",(SELECT cCOLOR from s3COLOURS WHERE SYSID=(SELECT TOP 1 COLOUR from s3SAWLIST WHERE BATCHNO=a.BATCHNO))as COLOR " & _
        ",(SELECT TOP 1 MISSING from s3SAWLIST WHERE BATCHNO=a.BATCHNO)as MISSING " & _
        ",(SELECT sum (qty) FROM s3SAWLIST WHERE BATCHNO=a.BATCHNO) as  PARTS " & _
        ",(SELECT USERNAME FROM s3USER WHERE SYSID=(SELECT TOP 1 USERADDED from s3SAWLIST where batchno=a.BATCHNO)) as  [USER] " & _
        ",isNULL((SELECT sum (qty) FROM s3SAWLIST WHERE BATCHNO=a.BATCHNO and cutstatus=3),0) as  CUT" & _
        " from s3SAWLIST a WHERE (dateAdded<='" & Format(lastDate, "MM/dd/yyyy") & "') AND (SAW = " & Saw.ToString & ") AND (dateAdded>='" & Format(firstDate, "MM/dd/yyyy") & "') group by batchno,batchseq ORDER BY BATCHSEQ"
        Dim recSet As New ADODB.Recordset
        recSet.ActiveConnection = myDad.myConnection
        Try
            recSet.Open(SQL)
            ' Any error drops to the Catch, which shows it and keeps the rows and totals gathered
            ' so far.
            If Not recSet.EOF Then recSet.MoveFirst()
            While Not recSet.EOF
                Dim lst As New ListViewItem(recSet.Fields("BATCHSEQ").Value.ToString)
                Dim i As Integer
                ' Without this, the per-cell colours and fonts set below would be ignored and the
                ' row style used instead.
                lst.UseItemStyleForSubItems = False
                lst.SubItems.Add(recSet.Fields("BATCHNO").Value.ToString)

                ' Joins the names of every colour used by the batch into one comma-separated
                ' string, which fills the colour cell.
                Dim cmdtext As String = "DECLARE @ColourList varchar(100) " & vbCrLf & _
                   "SELECT @ColourList = COALESCE(@ColourList + ', ', '') +  " & vbCrLf & _
                   "CAST(cNAME AS varchar(50)) " & vbCrLf & _
                   "FROM s3COLOURS " & vbCrLf & _
                   "WHERE SYSID IN (SELECT COLOUR from s3SAWLIST WHERE BATCHNO=?) " & vbCrLf & _
                   "SELECT @ColourList"
                Dim adp As New System.Data.OleDb.OleDbCommand
                adp.Connection = myDad.myOleConnection
                adp.CommandText = (cmdtext)
                adp.Parameters.AddWithValue("@BATCHNO", recSet.Fields("BATCHNO").Value)
                ' The cell background comes from the batch's colour value, taken as an ARGB
                ' integer.
                lst.SubItems.Add(adp.ExecuteScalar, Black, FromArgb(CInt(recSet.Fields("color").Value)), New Font(lst.Font, FontStyle.Bold))

                ' Remaining parts equal PARTS minus CUT. For example, 10 parts with 4 cut leaves
                ' 6, which is marked "Cutting". A batch with 0 parts gives 0 and is marked
                ' "Complete", because the first branch is checked first.
                i = CInt(recSet.Fields("PARTS").Value - recSet.Fields("CUT").Value)
                lst.SubItems.Add(i.ToString)
                If i = 0 Then
                    lst.SubItems.Add("Complete", Black, LightGreen, New Font(lst.Font, FontStyle.Bold))
                    lst.BackColor = LightGreen
                ElseIf i = recSet.Fields("PARTS").Value Then
                    lst.SubItems.Add("Not Cut", Black, LightCoral, New Font(lst.Font, FontStyle.Bold))
                    lst.BackColor = LightCoral
                Else
                    lst.SubItems.Add("Cutting", Black, LightYellow, New Font(lst.Font, FontStyle.Bold))
                End If
                ' SubItems(4) is the status cell: sequence, batch, colours, remaining, status.
                ' Every row that is not complete has all its cells made bold.
                If lst.SubItems(4).Text = "Complete" Then

                Else
                    Dim total As Integer = lst.SubItems.Count - 1
                    For p As Integer = 0 To total
                        lst.SubItems(p).Font = New Font(lst.Font, FontStyle.Bold)
                    Next
                End If
                ' The flag comes from one row of the batch only (TOP 1), not from all of its rows.
                If recSet.Fields("MISSING").Value = True Then
                    lst.SubItems.Add("Service/Missing", Red, lbBatchShed.BackColor, New Font(lst.Font, FontStyle.Bold))
                Else
                    lst.SubItems.Add("Normal", Blue, lbBatchShed.BackColor, New Font(lst.Font, FontStyle.Bold))
                End If
                parts += recSet.Fields("PARTS").Value
                cut += recSet.Fields("CUT").Value
                lb.Items.Add(lst)
                recSet.MoveNext()
            End While
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", ex.Message, "Error Populating List", True, True)
        End Try
        lTot.Text = "Parts : " & parts.ToString
        lCut.Text = "Cut : " & cut.ToString
        lRemain.Text = "Remain : " & (parts - cut).ToString
        MachineLbl.Text = machineName
        ' Closing sits in its own Try, so a recordset that never opened does not raise an error
        ' here.
        Try
            recSet.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the control's text as the help title, or "Help" when the control has no text or its
    ''' text is empty.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txt As String
        Try
            txt = sender.text
        Catch ex As Exception
            txt = "Help"
        End Try
        If txt = "" Then txt = "Help"
        s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, txt, Nothing)

    End Sub

    ''' <summary>
    ''' Recurses into child controls before handling the parent, so every nested control is covered.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As System.Windows.Forms.Control)
        For Each CurrentControl As System.Windows.Forms.Control In ParentCont.Controls
            If CurrentControl.Controls.Count > 0 Then
                ItterateControls(CurrentControl)
            End If
            Try
                AddHandler CurrentControl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs once per load, so each control gets exactly one hover handler.
    ''' </summary>
    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ItterateControls(Me)
    End Sub
End Class
