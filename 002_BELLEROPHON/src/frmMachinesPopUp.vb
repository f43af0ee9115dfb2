''' <summary>
''' The pop-up frmMachineManagement opens to link a stock type to the focused machine, as one of
''' its product types ("PRODUCT") or part types ("PART").
''' </summary>
Public Class frmMachinesPopUp

    ''' <summary>
    ''' mydad and mymum must be set before formstart.
    ''' </summary>
    Public mydad As frmBellerophon
    Public mymum As frmMachineManagement

    Dim screenType As String = "PRODUCT"
    Dim machineID As String = ""

    ''' <summary>
    ''' Keeps the mode and machine, and lists every stock type to choose from.
    ''' </summary>
    Sub formstart(ByVal myScreenType As String, ByVal myMachineID As String)
        screenType = myScreenType
        machineID = myMachineID
        If screenType = "PART" Then lblType.Text = "Part Type" Else lblType.Text = "Product Type"
        Dim myDA As New OleDb.OleDbDataAdapter("SELECT sTYPECODE AS [Code], sTYPEDESC AS [Type] FROM s3STOCKTYPES ORDER BY sTYPEDESC", mydad.myOleConnection)
        Dim myDT As New DataTable("Types")
        myDA.Fill(myDT)
        cboxType.DataSource = myDT
        cboxType.DisplayMember = "Type"
        cboxType.ValueMember = "Code"
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If cboxType.SelectedValue Is Nothing Then
            cMsgBoxOK("OK", "Choose a type from the list", lblType.Text, False, False)
            Exit Sub
        End If
        Dim mySQL As String = "INSERT INTO agMACHINEPRODUCTTYPES (sSYSPRODUCTTYPE, sMACHINEID, sPRODUCTID) VALUES (?, ?, ?)"
        If screenType = "PART" Then mySQL = "INSERT INTO agMACHINEPARTTYPES (sSYSPARTTYPE, sMACHINEID, sPARTID) VALUES (?, ?, ?)"
        Dim myCMD As New OleDb.OleDbCommand(mySQL, mydad.myOleConnection)
        myCMD.Parameters.AddWithValue("?", GetNewSeed(mydad).ToString)
        myCMD.Parameters.AddWithValue("?", machineID)
        myCMD.Parameters.AddWithValue("?", cboxType.SelectedValue.ToString)
        myCMD.ExecuteNonQuery()
        If screenType = "PART" Then mymum.PopParts(CLng(machineID)) Else mymum.PopProds(CLng(machineID))
        Close()
    End Sub
End Class
