' Builds a door check that compares the quantities of stock type codes 2 and 3 that a sales
' order's bill of materials needs against the quantities on a purchase order, and shows the result
' in a list view inside a modal dialog. ShowDoorCheck fills lvDoorCheck from the order query, then
' walks the code-sorted purchase order rows alongside it and colours each row. The dialog is built
' once, guarded by bFormAdded. On load, every nested control gets a mouse-hover handler that opens
' help.
Imports ADODB
Partial Public Class frmPOMy
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "


#End Region
    Private Sub ShowDoorCheck(ByVal myOrdNo As String, ByVal myPO As String)
        Dim itemQty As Integer
        Dim i, sToFind As Integer
        Dim sSTRING As String = ""
        Dim myRs As Recordset = New ADODB.Recordset
        Dim myCmd As ADODB.Command
        Dim itms As ListViewItem
        itemQty = 0
        i = 0
        sToFind = 0
        lvDoorCheck.Items.Clear()
        Try
            ' Sums sQTY * bQTY per component code for unexploded order lines. For example, an
            ' order line of 2 whose BOM child has bQTY 3 gives 6, and lines sharing a child code
            ' add together. Because the WHERE clause tests columns of every joined table, rows
            ' with no matching component or stock type are dropped despite the outer joins.
            sSTRING = "SELECT SUM(s3ORDERDETAIL.sQTY * s3BILLOFMATERIALS.bQTY) AS QTY, s3STOCKDESCRIPTION.sOURCODE AS CODE, "
            sSTRING &= "s3STOCKDESCRIPTION.sSHORTDESC "
            sSTRING &= "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            sSTRING &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            sSTRING &= "s3BILLOFMATERIALS ON s3STOCKDESCRIPTION.sSTOCKID = s3BILLOFMATERIALS.bCHILD RIGHT OUTER JOIN "
            sSTRING &= "s3ORDERDETAIL ON s3BILLOFMATERIALS.bSTOCKID = s3ORDERDETAIL.sITEM "
            sSTRING &= "WHERE (s3ORDERDETAIL.sORDERID = ?) AND (s3ORDERDETAIL.sEXPLODED = 'False') AND "
            sSTRING &= "(s3STOCKDESCRIPTION.sMADEIN = 'False') AND "
            sSTRING &= "(s3STOCKTYPES.sTYPECODE IN (2, 3)) "
            sSTRING &= "GROUP BY s3STOCKDESCRIPTION.sOURCODE, s3STOCKDESCRIPTION.sSHORTDESC "
            sSTRING &= "ORDER BY CODE"

            myCmd = New ADODB.Command
            myCmd.ActiveConnection = myDad.myConnection
            myCmd.CommandText = sSTRING
            myCmd.Parameters.Append(myCmd.CreateParameter("ORDERID", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 50, myOrdNo))
            myRs.Open(myCmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If myRs.RecordCount > 0 Then
                ' Keeps the number of list rows as the loop bound for the second pass.
                sToFind = myRs.RecordCount
                myRs.MoveFirst()
                Do While Not myRs.EOF
                    itemQty = CInt(myRs.Fields("QTY").Value)
                    ' Column layout: 0 is the required quantity, 1 the code, 2 the description, 3
                    ' the PO quantity and 4 the PO code or "Missing". Columns 3 and 4 stay blank
                    ' until the merge fills them.
                    itms = New ListViewItem(itemQty)
                    itms.SubItems.Add(myRs.Fields("CODE").Value)
                    itms.SubItems.Add(myRs.Fields("sSHORTDESC").Value)
                    itms.SubItems.Add("")
                    itms.SubItems.Add("")
                    lvDoorCheck.Items.Add(itms)

                    myRs.MoveNext()
                Loop
            End If
            myRs.Close()
            ' PO lines are not summed, so only one PO line per code can be matched. Any further
            ' line with the same code is skipped by the next row's advance.
            sSTRING = "SELECT s3POLINE.pQTY AS QTY, s3STOCKDESCRIPTION.sOURCODE AS CODE "
            sSTRING &= "FROM s3STOCKDESCRIPTION LEFT OUTER JOIN "
            sSTRING &= "s3STOCKTYPES ON s3STOCKDESCRIPTION.sSTOCKTYPE = s3STOCKTYPES.SYSID RIGHT OUTER JOIN "
            sSTRING &= "s3STOCKRANGECOSTING ON s3STOCKDESCRIPTION.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID RIGHT OUTER JOIN "
            sSTRING &= "s3POLINE ON s3STOCKRANGECOSTING.SYSID = s3POLINE.pSTOCKCRANGECOSTID "
            sSTRING &= "WHERE (s3POLINE.pPONO = ?) AND (s3STOCKTYPES.sTYPECODE IN (2, 3)) "
            sSTRING &= "ORDER BY CODE"
            myCmd = New ADODB.Command
            myCmd.ActiveConnection = myDad.myConnection
            myCmd.CommandText = sSTRING
            myCmd.Parameters.Append(myCmd.CreateParameter("PONO", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 50, myPO))
            myRs.Open(myCmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If myRs.RecordCount > 0 Then
                myRs.MoveFirst()
                ' This is a merge walk. The PO cursor moves on when a code matches or sorts before
                ' the sales order code, so both queries must keep ORDER BY CODE or matches will be skipped.
                For i = 0 To sToFind - 1
                    ' Once the PO cursor reaches EOF, reading Fields throws. The catch then marks
                    ' the row and each later row as Missing.
                    Try
                        ' Example: list codes A, C and PO codes A, B, C. Row A matches and the
                        ' cursor moves to B. For row C, B sorts before C and is skipped, then C
                        ' matches.
                        Do While Not myRs.EOF AndAlso StrComp(CStr(myRs.Fields("CODE").Value), lvDoorCheck.Items(i).SubItems(1).Text, CompareMethod.Text) < 0
                            myRs.MoveNext()
                        Loop
                        If lvDoorCheck.Items(i).SubItems(1).Text = myRs.Fields("CODE").Value Then
                            lvDoorCheck.Items(i).SubItems(3).Text = myRs.Fields("QTY").Value
                            lvDoorCheck.Items(i).SubItems(4).Text = myRs.Fields("CODE").Value
                            ' Green means the PO quantity text equals the required quantity text
                            ' exactly. Any difference turns the row red.
                            If lvDoorCheck.Items(i).SubItems(0).Text = myRs.Fields("QTY").Value Then
                                lvDoorCheck.Items(i).ForeColor = Color.White
                                lvDoorCheck.Items(i).BackColor = Color.Green
                            Else
                                lvDoorCheck.Items(i).ForeColor = Color.White
                                lvDoorCheck.Items(i).BackColor = Color.Red
                            End If
                            myRs.MoveNext()
                        Else
                            lvDoorCheck.Items(i).SubItems(3).Text = "0"
                            lvDoorCheck.Items(i).SubItems(4).Text = "Missing"
                            lvDoorCheck.Items(i).ForeColor = Color.White
                            lvDoorCheck.Items(i).BackColor = Color.Red
                        End If




                    Catch ex As Exception
                        lvDoorCheck.Items(i).SubItems(3).Text = "0"
                        lvDoorCheck.Items(i).SubItems(4).Text = "Missing"
                        lvDoorCheck.Items(i).ForeColor = Color.White
                        lvDoorCheck.Items(i).BackColor = Color.Red
                    End Try

                Next

            End If
            myRs.Close()
            ' These labels change only when both queries succeed. On failure the outer catch
            ' reports the sales order as not found.
            lblSO.Text = "SO" & myOrdNo
            lblPO.Text = "PO " & myPO
        Catch ex As Exception
            lblSO.Text = "Could not Find SO"
            If myRs.State = ObjectStateEnum.adStateOpen Then myRs.Close()
        End Try
        ' pDoorCheck is moved into frmDoorCheck only on the first call. bFormAdded persists, so
        ' later calls just refresh the list and reshow the dialog.
        If bFormAdded = False Then
            frmDoorCheck.BackColor = Color.White
            frmDoorCheck.StartPosition = FormStartPosition.CenterScreen
            frmDoorCheck.ShowInTaskbar = False
            frmDoorCheck.FormBorderStyle = FormBorderStyle.FixedDialog
            frmDoorCheck.ControlBox = False

            frmDoorCheck.Width = pDoorCheck.Width + 10
            frmDoorCheck.Height = pDoorCheck.Height
            frmDoorCheck.Controls.Add(pDoorCheck)
            pDoorCheck.Dock = DockStyle.Fill
            pDoorCheck.Visible = True
            bFormAdded = True
        End If
        ' Blocks until btnClose closes the dialog.
        frmDoorCheck.ShowDialog()

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        frmDoorCheck.Close()
    End Sub

    Private Sub CBpoSearch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBpoSearch.SelectedIndexChanged
        ' Choosing S.O. prefills the "SO" prefix in the search box, and P.O. clears it.
        If CBpoSearch.Text = "S.O." Then
            Me.txtFindPO.Text = "SO"
        ElseIf CBpoSearch.Text = "P.O." Then
            Me.txtFindPO.Text = ""
        End If
    End Sub
    Private Sub DoHelp(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strHm As String
        Try
            ' sender is an Object read late-bound, so a control without Text throws. That case and
            ' an empty text both fall back to "Help".
            strHm = sender.text
        Catch ex As Exception
            strHm = "Help"
        End Try
        If strHm = "" Then strHm = "Help"
        Call s3GBCode.ShowHelp(Me.Name, sender.Name, myDad, strHm, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim Ctl As Control
        For Each Ctl In ParentCont.Controls
            ' Depth-first: a control's children get handlers before the control itself. Each call
            ' adds another handler, so running this twice would open help twice per hover.
            If Ctl.Controls.Count > 0 Then
                Call ItterateControls(Ctl)
            End If
            Try
                AddHandler Ctl.MouseHover, AddressOf DoHelp
            Catch ex As Exception
            End Try
        Next

    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once at load, so controls created later get no hover help.
        Call ItterateControls(Me)
    End Sub
End Class
