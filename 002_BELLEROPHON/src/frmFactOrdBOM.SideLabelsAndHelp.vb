' Fills the eight edge and groove labels with stock codes for the current stock, and wires hover
' help across the form. showsideLabels resolves each slot with two queries on the myDad
' connection: first the system stock id from s3stockstructure, then its code from agSTOCKEDGE or
' agSTOCKGROOVE. It leaves the labels disabled. At load, ItterateControls walks the control tree
' so hovering any control calls DoHelp, which hands the form name, control name and caption to
' ShowHelp.
Imports DevExpress.XtraEditors
Partial Public Class frmFactOrdBOM
    Inherits System.Windows.Forms.Form

    Private Sub showsideLabels()
        'this procedure will fill the Edge and groove fields in the form for the stocks in ageom

        Dim LabName As String          'The name of the edge or groove label
        Dim SysStock As Integer        'the system stock in the edge or groove
        Dim StockCode As String   'the stock code for the actual edge component
        Dim I As Short
        Dim edgeOrGroove As Short
        Dim myLabels() As Control
        Dim myLabel As LabelControl
        Dim myIndex As Short
        Dim EG As String


        EG = ""
        ' Pass 0 handles edges and pass 1 grooves. EG builds the label, table and column names
        ' alike, so slot 2 of pass 1 reads GROOVE2TYPE into lbl_GROOVE_2.
        For edgeOrGroove = 0 To 1 Step 1
            If edgeOrGroove = 0 Then
                EG = "EDGE"
            ElseIf edgeOrGroove = 1 Then
                EG = "GROOVE"
            End If
            For I = 0 To 3 Step 1
                Dim TheCmd As New OleDb.OleDbCommand
                myIndex = I + 1

                'find the control for the design object
                myLabels = Controls.Find("lbl_" & EG & "_" & myIndex.ToString, True)
                ' The search goes through nested containers and takes the first match, so each
                ' label must exist under its exact name.
                myLabel = CType(myLabels(0), LabelControl)

                'get the system stock for the stock labeled in the edge or groove
                Dim SQLtoUse As String
                SQLtoUse = "select " & EG & myIndex.ToString & "TYPE from s3stockstructure where sstockid = '" & myStockID.ToString & "'"
                TheCmd.Connection = myDad.myOleConnection
                TheCmd.CommandText = SQLtoUse
                Try
                    ' A failed query counts as an empty slot, giving zero and a blank label.
                    SysStock = s3GBCode.FixNullInt(TheCmd.ExecuteScalar)
                Catch ex As Exception
                    SysStock = 0
                End Try
                If Not SysStock = 0 Then

                    Dim TheCmd2 As New OleDb.OleDbCommand
                    'get the stock code from the system stock id
                    Dim SQLtoUse2 As String
                    SQLtoUse2 = "SELECT s" & EG & "CODE FROM agSTOCK" & EG & " WHERE  sSYSSTOCK" & EG & " = '" & SysStock.ToString & "'"
                    TheCmd2.Connection = myDad.myOleConnection
                    TheCmd2.CommandText = SQLtoUse2
                    Try
                        ' With no matching row, ExecuteScalar returns Nothing and ToString throws,
                        ' so the catch blanks the label.
                        StockCode = TheCmd2.ExecuteScalar.ToString
                    Catch ex As Exception
                        StockCode = ""
                    End Try

                    myLabel.Text = StockCode
                Else
                    myLabel.Text = ""
                End If
            Next I
        Next edgeOrGroove

        ' This runs after the loop, so all eight labels end disabled and tinted whether or not a
        ' code was found.
        lbl_EDGE_1.Enabled = False
        lbl_EDGE_1.BackColor = Color.MistyRose
        lbl_EDGE_2.Enabled = False
        lbl_EDGE_2.BackColor = Color.MistyRose
        lbl_EDGE_3.Enabled = False
        lbl_EDGE_3.BackColor = Color.MistyRose
        lbl_EDGE_4.Enabled = False
        lbl_EDGE_4.BackColor = Color.MistyRose

        lbl_GROOVE_1.Enabled = False
        lbl_GROOVE_1.BackColor = Color.MistyRose
        lbl_GROOVE_2.Enabled = False
        lbl_GROOVE_2.BackColor = Color.MistyRose
        lbl_GROOVE_3.Enabled = False
        lbl_GROOVE_3.BackColor = Color.MistyRose
        lbl_GROOVE_4.Enabled = False
        lbl_GROOVE_4.BackColor = Color.MistyRose
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim HelpText As String
        Try
            ' The Text lookup is late bound, so a sender without a Text member falls to the catch
            ' and gets "Help".
            HelpText = CType(sender.text, String)
        Catch ex As Exception
            HelpText = "Help"
        End Try
        If HelpText = "" Then HelpText = "Help"
        ShowHelp(Me.Name, CType(sender.Name, String), myDad, HelpText, Nothing)
    End Sub
    Private Sub ItterateControls(ByVal ParentCont As Control)
        ' The walk is depth first: children are hooked before their container, and every level is
        ' covered.
        For Each ct As Control In ParentCont.Controls
            If ct.Controls.Count > 0 Then
                ItterateControls(ct)
            End If
            Try
                AddHandler ct.MouseHover, AddressOf DoHelp
            Catch
            End Try

        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each call to ItterateControls adds handlers again, so a second pass would attach DoHelp
        ' twice.
        ItterateControls(Me)
    End Sub
End Class
