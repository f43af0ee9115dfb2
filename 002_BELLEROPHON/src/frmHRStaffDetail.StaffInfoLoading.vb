' Loads one staff member's record into the detail form and copies most values into myStaffInfo.
' PopStaffInfo reads the joined staff, department and HR detail row with ADODB, then fills the
' emergency phone grid through an OleDb adapter. For existing staff (blnNew False) it also loads a
' scaled photo through GetStaffPic and the assigned job role, and it finishes by calling
' CalcEntitleMent. The retail outlet grid is filled through GetStaffRetailOutlets whenever the
' staff row names an outlet. The methods share the form fields mySQLString, myDad, myStaffID,
' myPhoneTable and myOutletTable, and any exception in PopStaffInfo ends in a single error
' message.
Imports System.IO
Partial Public Class frmHRStaffDetail
  Inherits DevExpress.XtraEditors.XtraForm
  ''' <summary>
  ''' Controls are written before their myStaffInfo twins, and several fields are set only when the
  ''' data is present, so a missing value leaves whatever the control or myStaffInfo already held.
  ''' </summary>
  Private Sub PopStaffInfo()
    Dim myRec As New ADODB.Recordset
    Try
      ' The WHERE clause tests the staff table, so a staff member with no agHRSTAFFDETAIL row
      ' still returns a record with the HR detail columns null. Single quotes in the ID are
      ' doubled so it stays inside the SQL literal.
      mySQLString = "SELECT s3STAFF.MOBILENO, s3STAFF.FORENAME, s3STAFF.SURNAME, s3STAFF.ROLE, s3STAFF.DIVISION, " _
                                & "s3STAFF.CANSELL, s3STAFFDEPARTMENTS.DEPARTMENT, s3STAFF.RETAILOUTLET, s3STAFF.LINEMNGID, " _
                                & "s3STAFF.EMAIL, s3STAFF.ENABLED, " _
                                & "agHRSTAFFDETAIL.* " _
                                & "FROM s3STAFF " _
                                & "LEFT OUTER JOIN s3STAFFDEPARTMENTS " _
                                & "ON s3STAFF.DEPARTMENT = s3STAFFDEPARTMENTS.SYSID " _
                                & "LEFT OUTER JOIN agHRSTAFFDETAIL " _
                                & "ON s3STAFF.STAFFID = agHRSTAFFDETAIL.sSTAFFID " _
                                & "WHERE s3STAFF.STAFFID = '" & Replace(myStaffID, "'", "''") & "'"

      ' Cursor type 1 is a keyset cursor, which gives a real RecordCount. A forward-only cursor
      ' would report -1, and the test below would then skip every field.
      myRec.Open(mySQLString, myDad.myConnection, 1, -1, -1)
      Dim myEmptypeCode As String
      Dim mySalaryCode As String
      ' When no staff row matches, none of the fields below change, but the phone grid, picture
      ' and entitlement steps still run.
      If myRec.RecordCount > 0 Then
        myRec.MoveFirst()
        txtForename.Text = s3GBCode.FixNull(myRec!Forename.Value)
        myStaffInfo.Forename = s3GBCode.FixNull(myRec!Forename.Value)
        txtSurname.Text = s3GBCode.FixNull(myRec!Surname.Value)
        myStaffInfo.Surname = s3GBCode.FixNull(myRec!Surname.Value)

        txtJobTitle.Text = s3GBCode.FixNull(myRec!ROLE.Value)
        myStaffInfo.JobTitle = s3GBCode.FixNull(myRec!ROLE.Value)

        txtTitle.Text = s3GBCode.FixNull(myRec!sTITLE.Value)
        myStaffInfo.Title = s3GBCode.FixNull(myRec!sTITLE.Value)


        txtAddress1.Text = s3GBCode.FixNull(myRec!sADDRESS1.Value)
        myStaffInfo.Address1 = s3GBCode.FixNull(myRec!sADDRESS1.Value)
        txtAddress2.Text = s3GBCode.FixNull(myRec!sADDRESS2.Value)
        myStaffInfo.Address2 = s3GBCode.FixNull(myRec!sADDRESS2.Value)
        txtAddress3.Text = s3GBCode.FixNull(myRec!sADDRESS3.Value)
        myStaffInfo.Address3 = s3GBCode.FixNull(myRec!sADDRESS3.Value)
        txtAddress4.Text = s3GBCode.FixNull(myRec!sADDRESS4.Value)
        myStaffInfo.Address4 = s3GBCode.FixNull(myRec!sADDRESS4.Value)
        txtPostcode.Text = s3GBCode.FixNull(myRec!sPOSTCODE.Value)
        myStaffInfo.PostCode = s3GBCode.FixNull(myRec!sPOSTCODE.Value)

        txtEContact.Text = s3GBCode.FixNull(myRec!sECONTACT.Value)
        myStaffInfo.EContact = s3GBCode.FixNull(myRec!sECONTACT.Value)
        txtEAddress1.Text = s3GBCode.FixNull(myRec!sEADDRESS1.Value)
        myStaffInfo.EAddress1 = s3GBCode.FixNull(myRec!sEADDRESS1.Value)
        txtEAddress2.Text = s3GBCode.FixNull(myRec!sEADDRESS2.Value)
        myStaffInfo.EAddress2 = s3GBCode.FixNull(myRec!sEADDRESS2.Value)
        txtEAddress3.Text = s3GBCode.FixNull(myRec!sEADDRESS3.Value)
        myStaffInfo.EAddress3 = s3GBCode.FixNull(myRec!sEADDRESS3.Value)
        txtEAddress4.Text = s3GBCode.FixNull(myRec!sEADDRESS4.Value)
        myStaffInfo.EAddress4 = s3GBCode.FixNull(myRec!sEADDRESS4.Value)
        txtEPostcode.Text = s3GBCode.FixNull(myRec!sEPOSTCODE.Value)
        myStaffInfo.EPostCode = s3GBCode.FixNull(myRec!sEPOSTCODE.Value)
        ' The flex-time panel is shown only when the loaded flag is set.
        chkFlex.Checked = s3GBCode.FixNullBool(myRec!bFLEXTIME.Value)
        pnlFlex.Visible = chkFlex.Checked
        myStaffInfo.FlexTime = chkFlex.Checked
        txtOverHours.EditValue = s3GBCode.FixNullInt(myRec!iOVERTIME.Value)
        myStaffInfo.OverTimeLimit = CInt(s3GBCode.FixNullInt(myRec!iOVERTIME.Value))
        txtSalary.EditValue = s3GBCode.FixNull(myRec!iSALARY.Value)
        ' CLng fails on an empty string, so a null salary skips the conversion and leaves
        ' myStaffInfo.Salary unchanged.
        If s3GBCode.FixNull(myRec!iSALARY.Value) <> "" Then
          myStaffInfo.Salary = CLng(s3GBCode.FixNull(myRec!iSALARY.Value))
        End If
        txtID.Text = s3GBCode.FixNull(myRec!sUNIQUEID.Value)
        myStaffInfo.Id = s3GBCode.FixNull(myRec!sUNIQUEID.Value)
        ' Home and mobile numbers are assigned only when present and are not copied into
        ' myStaffInfo.
        If s3GBCode.FixNull(myRec!sHOMEPHONE.Value) <> "" Then
          txtHomePhone.Text = myRec!sHOMEPHONE.Value
        End If
        If s3GBCode.FixNull(myRec!MOBILENO.Value) <> "" Then
          txtMobilePhone.Text = myRec!MOBILENO.Value
        End If

        txtERelationship.Text = s3GBCode.FixNull(myRec!sERELATIONSHIP.Value)
        myStaffInfo.ERelationship = s3GBCode.FixNull(myRec!sERELATIONSHIP.Value)
        txtEMail.Text = s3GBCode.FixNull(myRec!EMAIL.Value)
        myStaffInfo.EMail = s3GBCode.FixNull(myRec!EMAIL.Value)
        txtDOB.Text = s3GBCode.FixNull(myRec!dDATEOFBIRTH.Value)
        ' CDate parses the stored text using the current culture before it is reformatted as
        ' day/month/year. myStaffInfo.DOB keeps the unformatted text.
        If txtDOB.Text <> "" Then
          txtDOB.Text = Format(CDate(txtDOB.Text), "dd/MM/yyyy")
        End If
        myStaffInfo.DOB = s3GBCode.FixNull(myRec!dDATEOFBIRTH.Value)
        memoNotes.Text = s3GBCode.FixNull(myRec!sNOTES.Value)
        myStaffInfo.Notes = s3GBCode.FixNull(myRec!sNOTES.Value)
        ' The start date is shown as stored, without reformatting, and is not copied into
        ' myStaffInfo.
        txtStartDate.Text = s3GBCode.FixNull(myRec!dSTART.Value)
        txtNINumber.Text = s3GBCode.FixNull(myRec!sNINUMBER.Value)
        myStaffInfo.NINumber = s3GBCode.FixNull(myRec!sNINUMBER.Value)
        lblBradfordNo.Text = s3GBCode.FixNull(myRec!iBRADFORD.Value)
        ' The line manager is shown by name, built from two lookups on s3STAFF keyed by the
        ' manager's STAFFID and joined with a space. With no manager set, the combo and
        ' myStaffInfo.LineManager keep their previous values.
        If Not myRec.Fields("LINEMNGID").Value Is DBNull.Value Then
          comboLine.EditValue = GetDataField("s3STAFF", "FORENAME", "STAFFID='" & _
                                Replace(myRec.Fields("LINEMNGID").Value.ToString, "'", "''") & "'") & " " & _
                                GetDataField("s3STAFF", "SURNAME", "STAFFID='" & _
                                Replace(myRec.Fields("LINEMNGID").Value.ToString, "'", "''") & "'")
          myStaffInfo.LineManager = comboLine.EditValue
        End If

        comboDivision.EditValue = s3GBCode.FixNull(myRec!DIVISION.Value)
        myStaffInfo.Division = s3GBCode.FixNull(myRec!DIVISION.Value)
        comboDepartment.EditValue = s3GBCode.FixNull(myRec!DEPARTMENT.Value)
        comboDeptGen.EditValue = s3GBCode.FixNull(myRec!DEPARTMENT.Value)
        myStaffInfo.Department = s3GBCode.FixNull(myRec!DEPARTMENT.Value)
        txtJobTitle.Text = s3GBCode.FixNull(myRec!ROLE.Value)
        ' With no role start date the label is left as it was; otherwise it is reformatted as
        ' day/month/year.
        If s3GBCode.FixNull(myRec!dSTARTROLE.Value) = "" Then
        Else
          lblStartTitleDate.Text = s3GBCode.FixNull(myRec!dSTARTROLE.Value)
          If lblStartTitleDate.Text <> "" Then
            lblStartTitleDate.Text = Format(CDate(lblStartTitleDate.Text), "dd/MM/yyyy")
          End If
        End If

        ' The flag is compared as text, so null or any value other than exactly "True" clears both
        ' can-sell boxes.
        If s3GBCode.FixNull(myRec!CANSELL.Value).ToString = "True" Then
          chkCanSell.Checked = True
          chkRoleCanSell.Checked = True
          myStaffInfo.CanSell = True
        Else
          chkCanSell.Checked = False
          chkRoleCanSell.Checked = False
          myStaffInfo.CanSell = False
        End If

        ' Disabled staff show the end-date labels, with dEND displayed unformatted. Enabled staff
        ' have those labels hidden.
        If s3GBCode.FixNull(myRec!ENABLED.Value).ToString = "True" Then
          chkEnabled.Checked = True
          myStaffInfo.Enabled = True
          lblEndTitle.Visible = False
          lblEndDate.Visible = False
        Else
          chkEnabled.Checked = False
          myStaffInfo.Enabled = False
          lblEndTitle.Visible = True
          lblEndDate.Visible = True
          lblEndDate.Text = s3GBCode.FixNull(myRec!dEND.Value)
        End If

        ' RETAILOUTLET is used as the sSTAFFOUTLETID key for the outlet grid and is also kept in
        ' myStaffOutletID.
        If Not IsDBNull(myRec!RETAILOUTLET.Value) Then
          GetStaffRetailOutlets(CLng(myRec!RETAILOUTLET.Value))
          myStaffOutletID = CLng(myRec!RETAILOUTLET.Value)
        End If

        ' Anything other than "Part", including null, is treated as full time (index 0).
        If s3GBCode.FixNull(myRec!sTIME.Value) = "Part" Then
          radiogroupTime.SelectedIndex = 1
          myStaffInfo.TimeType = "Part"
        Else
          radiogroupTime.SelectedIndex = 0
          myStaffInfo.TimeType = "Full"
        End If

        myEmptypeCode = s3GBCode.FixNull(myRec!sEMPTYPE.Value)
        ' Radio indexes are Temp 1, Contract 2, and anything else, null included, becomes
        ' Permanent 0.
        Select Case myEmptypeCode
          Case "Temp"
            radiogroupEmpType.SelectedIndex = 1
            myStaffInfo.EmpType = "Temp"
          Case "Contract"
            radiogroupEmpType.SelectedIndex = 2
            myStaffInfo.EmpType = "Contract"
          Case Else
            radiogroupEmpType.SelectedIndex = 0
            myStaffInfo.EmpType = "Permanent"
        End Select

        mySalaryCode = s3GBCode.FixNull(myRec!sSALARYRATE.Value)
        ' Here the fallback is the last option: unknown or null rates select Yearly at index 2,
        ' not index 0.
        Select Case mySalaryCode
          Case "Hourly"
            radiogroupRate.SelectedIndex = 0
            myStaffInfo.Rate = "Hourly"
          Case "Monthly"
            radiogroupRate.SelectedIndex = 1
            myStaffInfo.Rate = "Monthly"
          Case Else
            radiogroupRate.SelectedIndex = 2
            myStaffInfo.Rate = "Yearly"
        End Select

        If Not IsDBNull(myRec!iLEAVEENTITLEMENT.Value) Then
          txtLeave.Text = myRec!iLEAVEENTITLEMENT.Value
          myStaffInfo.LeaveEntitlement = myRec!iLEAVEENTITLEMENT.Value
        End If

      End If
      ' The recordset is closed here. The Catch handler therefore checks its state before closing
      ' it again.
      myRec.Close()

      'get phone numbers from table
      myPhoneTable.Clear()
      ' The table is cleared just above because Fill adds rows, and a second load would otherwise
      ' duplicate the contacts.
      mySQLString = "SELECT * FROM agHRSTAFFECONT WHERE sSTAFFID='" & _
                    Replace(myStaffID, "'", "''") & "'"

      Dim myAdapter As New System.Data.OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
      myAdapter.Fill(myPhoneTable)
      gridEPhone.DataSource = myPhoneTable
      ' Columns are renamed only once the view has built more than one column from the bound
      ' table. Looking up a column name that does not exist yet would fail.
      If gridviewEPhone.Columns.Count > 1 Then
        gridviewEPhone.Columns("SYSHRSTAFFECONT").Visible = False
        gridviewEPhone.Columns("sSTAFFID").Visible = False
        gridviewEPhone.Columns("sDESC").Caption = "Type"
        gridviewEPhone.Columns("iNUMBER").Caption = "Phone No."
      End If

      ' New staff have no stored photo or role assignment, so this block runs only for existing
      ' records.
      If blnNew = False Then
        'load staff pic
        Dim myImage As Image = GetStaffPic(myDad, myStaffID)
        ' GetStaffPic returns Nothing when the staff member has no image row, and the first image
        ' in ImageCollection3 is used instead.
        If myImage Is Nothing Then
          myImage = ImageCollection3.Images(0)
        End If
        Dim myImageSize As System.Drawing.Size = myImage.Size

        Dim myOrgWidth As Integer = myImageSize.Width
        Dim myscale As Double
        ' The scale fixes the width at 120 and keeps the aspect ratio. For example, a 480x640
        ' image gives 0.25 and is drawn at 120x160.
        myscale = 120 / myOrgWidth

        picStaff.Image = s3GBCode.ScaleImage(myImage, myscale * myImage.Width, myscale * myImage.Height)
        ' The picture box is resized to the same scaled size, so the image fills it exactly.
        picStaff.Size = New System.Drawing.Size(myscale * myImage.Width, myscale * myImage.Height)

        'Get the staff's role ID based on their sysID
        Dim myROle As Long
        myROle = GetDataDouble("s3STAFF", "SYSID", "STAFFID='" & Replace(myStaffID.ToString, "'", "''") & "'")
        ' agCUSTSTAFFASSIGN.STAFFID holds the staff SYSID, not the STAFFID code, which is why the
        ' SYSID was looked up first.
        mySQLString = "SELECT  agJOBROLES.sJobRole AS ROLE FROM agCUSTSTAFFASSIGN LEFT OUTER JOIN agJOBROLES ON " _
                      & "agCUSTSTAFFASSIGN.iRoleID = agJOBROLES.sysJobRoles WHERE agCUSTSTAFFASSIGN.STAFFID=" & myROle.ToString
        myExec.CommandText = mySQLString
        myExec.Connection = myDad.myOleConnection
        ' ExecuteScalar returns only the first column of the first row, so only one assigned role
        ' is shown.
        lblRole.Text = myExec.ExecuteScalar
      End If

      ' Entitlement is recalculated for both new and existing staff after the form is filled.
      CalcEntitleMent(myStaffID)

    Catch ex As Exception

      ' The error may arise after the recordset was closed above, so it is closed only while it is
      ' still open.
      If (myRec.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then myRec.Close()
      s3GBCode.cMsgBoxOK("OK", "There Was An Error Populating The Staff Member's Information", "Error", False, False)

    End Try
  End Sub

  ''' <summary>
  ''' Reads the image blob of the staff member whose STAFFID matches, joining on s3STAFF.SYSID. It
  ''' returns a detached Bitmap, or Nothing when no image row exists.
  ''' </summary>
  Private Function GetStaffPic(ByRef myMain As frmBellerophon, _
                       ByVal StaffID As String) As Image
    Dim myRec As New ADODB.Recordset
    Dim myStream As New ADODB.Stream
    Dim myFile As FileStream
    Dim myRetImage As Image = Nothing

    Dim mySQLString As String = "SELECT a.*,b.* FROM s3STAFF a INNER JOIN s3STAFFIMAGES b ON a.SYSID=b.STAFFID where a.STAFFID='" & _
                                    Replace(StaffID.ToString, "'", "''") & "';"

    ' A keyset cursor (type 1) is used so RecordCount can be tested.
    myRec.Open(mySQLString, myMain.myConnection, 1, -1, -1)
    If myRec.RecordCount > 0 Then
      With myStream
        .Type = ADODB.StreamTypeEnum.adTypeBinary
        .Open()
        ' Only the current first row's image is used. SaveToFile option 2 overwrites the fixed
        ' temporary file, so each call replaces the previous picture on disk.
        .Write(myRec.Fields("IMAGE"))
        .SaveToFile(s3GBCode.cnstFILEPATH & "newtemp.jpg", 2)
        .Close()
      End With
      myStream = Nothing
      myFile = New FileStream(s3GBCode.cnstFILEPATH & "newtemp.jpg", System.IO.FileMode.Open, IO.FileAccess.Read)
      ' Image.FromStream needs its stream for the life of the image. Copying it into a new Bitmap
      ' lets the file stream be closed straight after.
      Using myTmpImage As Image = Image.FromStream(myFile)
        myRetImage = New Bitmap(myTmpImage)
      End Using
      myFile.Close()
    End If
    myRec.Close()
    Return myRetImage
  End Function

  ''' <summary>
  ''' Fills the outlet grid with the outlet links whose sSTAFFOUTLETID matches the given ID.
  ''' </summary>
  Private Sub GetStaffRetailOutlets(ByVal myRetID As Long)

    ' The column aliases become the grid captions, and the three ID columns are hidden after
    ' binding.
    mySQLString = "SELECT s3STAFFOUTLETS.SYSID, s3STAFFOUTLETS.sSTAFFOUTLETID, s3STAFFOUTLETS.sOUTLETID, " _
                  & "s3SALESOUTLETS.NAME as [Sales Outlet], s3STAFFOUTLETS.sCODEREQ as [Code Req], " _
                  & "s3STAFFOUTLETS.sDEFAULT as [Default] FROM " _
                  & "s3STAFFOUTLETS LEFT OUTER JOIN s3SALESOUTLETS ON " _
                  & "s3STAFFOUTLETS.sOUTLETID = s3SALESOUTLETS.SYSID WHERE " _
                  & "s3STAFFOUTLETS.sSTAFFOUTLETID =" & myRetID.ToString

    Dim myAdapter As New System.Data.OleDb.OleDbDataAdapter(mySQLString, myDad.myOleConnection)
    myAdapter.Fill(myOutletTable)
    gridSalesOutlets.DataSource = myOutletTable
    gridviewSalesOutlets.Columns("SYSID").Visible = False
    gridviewSalesOutlets.Columns("sSTAFFOUTLETID").Visible = False
    gridviewSalesOutlets.Columns("sOUTLETID").Visible = False

  End Sub
End Class
