' Shows open orders in two list views, normal and service, filled from an ADODB query on the
' parent form's connection. formStart, the timer, the Refresh button and the filter check box all
' end in chkBoxFilter_CheckedChanged, which calls refreshList once per list with a type string
' that is pasted into the query's WHERE clause. refreshList colours each row by its action date
' and writes the row count into the matching label. The Find buttons select matching rows in both
' lists by one column, and on load every control gets a hover handler that opens help.
' mymum.bOrders is set by formStart and cleared when the form is disposed.
Partial Class frmmanuViewOrders

    Public MainForm As System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the connection used by refreshList and is passed to DelUserScreen and ShowHelp; if
    ''' it is Nothing the open fails inside the Try and the list stays empty.
    ''' </summary>
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon

    ''' <summary>
    ''' Paints a diagonal gradient from white to the stdCRed/stdCGreen/stdCBlue colour over the
    ''' client area after the base paint; a new brush is made on each paint, so it is disposed each
    ''' time.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        On Error Resume Next

        Dim backBrush As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(Me.ClientRectangle, Color.White, Color.FromArgb(stdCRed, stdCGreen, stdCBlue), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(backBrush, Me.ClientRectangle)
        backBrush.Dispose()

    End Sub

    ''' <summary>
    ''' myType sits between single quotes after lDESC =, so a value such as NORMAL' AND
    ''' s3COLOURS.cNAME &lt;&gt; 'NOT REQUIRED closes the literal, adds a colour condition and
    ''' reuses the closing quote. Only rows not cut (ordCut FALSE or NULL) with status LORD are
    ''' read, oldest action date first.
    ''' </summary>
    Private Sub refreshList(ByVal myList As ListView, ByVal myType As String)
        Dim sSQL As String = "SELECT     s3CUSTOMER.NAME, s3CUSTOMER.CUSTOMERNO, s3ORDERS.SYSID, s3COLOURS.cNAME, s3ORDERS.LEGACYNO, " & _
                                    "s3ORDERINFO.sACTDATE,         s3ORDERSTATUS.sCODE, s3ORDERTYPELEVEL3.lDESC, s3ORDERPROGRESS.oCODE " & _
                                    "FROM         s3COLOURS INNER JOIN                       s3ORDERINFO ON s3COLOURS.SYSID = s3ORDERINFO.sDEFCARC INNER JOIN                       " & _
                                    "s3ORDERS INNER JOIN                       s3CUSTOMER ON s3ORDERS.CUSTID = s3CUSTOMER.SYSID ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID INNER JOIN                       " & _
                                    "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID INNER JOIN                       " & _
                                    "s3ORDERPROGRESS ON s3ORDERS.ORDPROGRESS = s3ORDERPROGRESS.SYSID INNER JOIN                       " & _
                                    "s3ORDERTYPE ON s3ORDERS.SYSID = s3ORDERTYPE.sORDID INNER JOIN                       " & _
                                    "s3ORDERTYPELEVEL3 ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID " & _
                                    "WHERE     (s3ORDERS.ordCut = 'FALSE' OR s3ORDERS.ordCut is NULL) AND (s3ORDERSTATUS.sCODE = 'LORD') AND (s3ORDERTYPELEVEL3.lDESC = '" & myType & "') ORDER BY s3ORDERINFO.sACTDATE"
        Dim myData As New ADODB.Recordset
        Dim iNum As Short = 0
        Dim NewItem As ListViewItem

        Try
            myList.Items.Clear()
            myData.Open(sSQL, myDad.myConnection)
            ' On an empty result MoveFirst raises an error, the outer Catch swallows it, and the
            ' label below still reports 0.
            myData.MoveFirst()

            Do While Not myData.EOF
                NewItem = New ListViewItem

                Try
                    ' iNum is counted before the fields are read, so a row whose fields fail is
                    ' still counted and still added with whatever columns were filled.
                    iNum += 1

                    ' The item's own text stays blank; each SubItems.Add creates the next column
                    ' before its text is set, which is what lets indexes 1 to 6 be assigned.
                    NewItem.SubItems.Add("")
                    NewItem.SubItems(1).Text = myData.Fields("NAME").Value.ToString

                    NewItem.SubItems.Add("")
                    NewItem.SubItems(2).Text = myData.Fields("CUSTOMERNO").Value.ToString

                    NewItem.SubItems.Add("")
                    NewItem.SubItems(3).Text = "SO" & myData.Fields("SYSID").Value.ToString

                    NewItem.SubItems.Add("")
                    NewItem.SubItems(4).Text = myData.Fields("cNAME").Value.ToString

                    NewItem.SubItems.Add("")
                    NewItem.SubItems(5).Text = myData.Fields("LEGACYNO").Value.ToString

                    NewItem.SubItems.Add("")
                    NewItem.SubItems(6).Text = Format(myData.Fields("sACTDATE").Value, "dd/MM/yyyy")

                    ' Rows due more than seven days ahead are green and the rest yellow; the next
                    ' test then turns past-due rows crimson with white text. Example: ten days on
                    ' is green, today or three days on is yellow, one day back is crimson.
                    If myData.Fields("sACTDATE").Value > Today.AddDays(7) Then
                        NewItem.BackColor = Color.LightGreen
                    Else
                        NewItem.BackColor = Color.Yellow
                    End If

                    If myData.Fields("sACTDATE").Value < Today Then
                        NewItem.BackColor = Color.Crimson
                        NewItem.ForeColor = Color.White
                    End If

                Catch ex As Exception
                End Try

                myList.Items.Add(NewItem)
                myData.MoveNext()
            Loop
            myData.Close()
        Catch ex As Exception

        Finally
            ' Closes the recordset only when an error left it open, since the normal path already
            ' closed it.
            If myData.State <> ADODB.ObjectStateEnum.adStateClosed Then myData.Close()
        End Try

        ' Any list not named lvOrders is treated as the service list.
        If myList.Name = "lvOrders" Then
            lbOrders.Text = iNum.ToString & " Normal Orders"
        Else
            lbService.Text = iNum.ToString & " Service Orders"
        End If

    End Sub

    ''' <summary>
    ''' This loads both lists using the filter that chkBoxFilter shows. The timer and the
    ''' Refresh button both use it.
    ''' </summary>
    Private Sub RefreshOrders()

        chkBoxFilter_CheckedChanged(chkBoxFilter, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Each cleanup step has its own Try, so if mymum is Nothing the flag step fails quietly and
    ''' DelUserScreen still runs.
    ''' </summary>
    Private Sub frmmanuViewOrders_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        Try
            mymum.bOrders = False
        Catch ex As Exception

        End Try
        Try
            DelUserScreen(Me.Tag, myDad, 0)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmBlank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Skin(Me)

    End Sub

    ''' <summary>
    ''' Needs myDad and mymum set first; marks the form as open on mymum, then does the first load.
    ''' </summary>
    Public Sub formStart()

        mymum.bOrders = True

        RefreshOrders()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        RefreshOrders()

    End Sub

    ''' <summary>
    ''' Shared by both lists; sender is late bound, so the comparer gets the clicked column and that
    ''' list's current Sorting value.
    ''' </summary>
    Private Sub lvOrders_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvOrders.ColumnClick, lvService.ColumnClick

        sender.ListViewItemSorter = New ListViewItemComparer(e.Column, sender.Sorting)

    End Sub

    ''' <summary>
    ''' col indexes the sub items filled by refreshList: 3 is the SO number, 2 the customer number,
    ''' 1 the name. Matching is a case-insensitive substring test on both lists; every match is
    ''' selected, and TopItem moves with each hit, so the last match is scrolled to.
    ''' </summary>
    Private Sub listSearch(ByVal col As Short)
        Dim myItem As ListViewItem

        ' With fewer than five characters a message is shown and no selection changes.
        If tbSearch.Text.Length < 5 Then
            cMsgBoxOK("OK", "Please use 5 or more characters to search", "Error", False, True)
            Exit Sub
        End If

        For Each myItem In lvOrders.Items
            If InStr(myItem.SubItems(col).Text.ToUpper, tbSearch.Text.ToUpper) > 0 Then
                myItem.Selected = True
                lvOrders.TopItem = myItem
            Else
                myItem.Selected = False
            End If
        Next
        For Each myItem In lvService.Items
            If InStr(myItem.SubItems(col).Text.ToUpper, tbSearch.Text.ToUpper) > 0 Then
                myItem.Selected = True
                lvService.TopItem = myItem
            Else
                myItem.Selected = False
            End If
        Next
    End Sub

    Private Sub btFind1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFind1.Click

        listSearch(3)

    End Sub

    Private Sub btFind2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFind2.Click

        listSearch(2)

    End Sub

    Private Sub btFind3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFind3.Click

        listSearch(1)

    End Sub

    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        RefreshOrders()
    End Sub

    ''' <summary>
    ''' Checked adds the colour condition to both queries through the type string; unchecked filters
    ''' on order type alone.
    ''' </summary>
    Private Sub chkBoxFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBoxFilter.CheckedChanged
        If chkBoxFilter.CheckState = CheckState.Checked Then
            refreshList(lvOrders, "NORMAL' AND s3COLOURS.cNAME <> 'NOT REQUIRED")
            refreshList(lvService, "SERVICE' AND s3COLOURS.cNAME <> 'NOT REQUIRED")
        Else
            refreshList(lvOrders, "NORMAL")
            refreshList(lvService, "SERVICE")
        End If
    End Sub

    ''' <summary>
    ''' Uses the hovered control's Text as the title, falling back to Help when reading it fails or
    ''' it is empty, and passes it with the form and control names to ShowHelp.
    ''' </summary>
    Private Sub DoHelp(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Hname As String

        Try
            Hname = sender.text
        Catch Ex As Exception
            Hname = "Help"
        End Try

        If Hname = "" Then Hname = "Help"

        ShowHelp(Me.Name, sender.Name, myDad, Hname, Nothing)

    End Sub

    ''' <summary>
    ''' Recurses into children before hooking the container itself, so every nested control gets
    ''' DoHelp on MouseHover; the top control passed in is not hooked.
    ''' </summary>
    Private Sub ItterateControls(ByVal ParentCont As Control)
        Dim myCont As Control

        For Each myCont In ParentCont.Controls
            If myCont.Controls.Count > 0 Then
                ItterateControls(myCont)
            End If

            Try
                AddHandler myCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub frmGen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ItterateControls(Me)

    End Sub

End Class
