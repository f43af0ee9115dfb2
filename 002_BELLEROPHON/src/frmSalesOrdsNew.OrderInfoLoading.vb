' Fills the order form's header controls for the order in iOrdNo by running three queries one
' after another on a single ADO recordset. Each query is closed before the next opens. Along the
' way it sets form-level fields: the lock and change flags from the status code, plus custRanges,
' sOrderWtop, sOrderDoorHandle, sOrderDrawerHandle and bReturnsOrder. Any failure stops the load
' at that point and shows one generic message. GetPONums is a separate helper that builds a
' comma-separated list of distinct purchase order ids for one order detail through a parameterised
' OleDb batch.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTab

Partial Public Class frmSalesOrdsNew
    Inherits DevExpress.XtraEditors.XtraForm

    'parent form

    'If coming from show All Orders for a ledger

    Private Sub GetOrderInfo()

        ' Declared outside the Try so the Catch can still reach it and close it if a query fails
        ' part way.
        Dim rstReader As ADODB.Recordset = Nothing

        Try


            ' The same Recordset serves all three queries, so each must be closed before the next
            ' Open, because ADO refuses to open a recordset that is already open.
            rstReader = New ADODB.Recordset

            Dim strSQL As String
            strSQL = ""

            'only a whole order number goes into the SQL
            Dim sOrdNo As String = Long.Parse(iOrdNo).ToString()

            ' The chain of outer joins keeps the s3ORDERS row even when its info, staff, status or
            ' progress rows are missing, leaving those columns null. WTOP comes from a subquery
            ' because s3COLOURS is already joined on the carcass colour. If iOrdNo does not parse
            ' as a Long, Long.Parse throws before any query runs and the Catch reports the error.
            strSQL = "SELECT " _
                     & "(SELECT cNAME from s3COLOURS WHERE SYSID=s3ORDERINFO.sDEFWTOP)as WTOP," _
                     & "s3ORDERS.*,s3ORDERINFO.*, " _
                     & "SALES.FORENAME, SALES.SURNAME, CONTACT.FORENAME AS CFORENAME, CONTACT.SURNAME AS CSURNAME, " _
                     & "s3RANGES.rRANGENAME, s3COLOURS.cNAME, " _
                     & "s3STOCKDESCRIPTION_1.sOURCODE AS DEFHANDLE," _
                     & "s3ORDERSTATUS.sDESCRIPTION AS STATUS, s3ORDERPROGRESS.oDESCRIPTION AS PROGRESS, " _
                     & "s3ORDERSTATUS.sCODE AS STATCODE, s3STOCKDESCRIPTION.sOURCODE AS DRAWER, s3ORDERSTATUS.sCOL AS ORDCOL " _
                     & "FROM s3STAFF AS SALES RIGHT OUTER JOIN " _
                     & "s3ORDERINFO LEFT OUTER JOIN " _
                     & "s3STOCKDESCRIPTION ON s3ORDERINFO.sDEFDRAWER = s3STOCKDESCRIPTION.sSTOCKID LEFT OUTER JOIN " _
                     & "s3STOCKDESCRIPTION AS s3STOCKDESCRIPTION_1 ON s3ORDERINFO.sDEFHANDLE = s3STOCKDESCRIPTION_1.sSTOCKID LEFT OUTER JOIN " _
                     & "s3COLOURS ON s3ORDERINFO.sDEFCARC = s3COLOURS.SYSID LEFT OUTER JOIN " _
                     & "s3RANGES ON s3ORDERINFO.sDEFRANGE = s3RANGES.SYSID LEFT OUTER JOIN " _
                     & "s3STAFF AS CONTACT ON s3ORDERINFO.sCONTACT = CONTACT.SYSID ON " _
                     & "SALES.SYSID = s3ORDERINFO.sSALES RIGHT OUTER JOIN " _
                     & "s3ORDERPROGRESS RIGHT OUTER JOIN " _
                     & "s3ORDERS ON s3ORDERPROGRESS.SYSID = s3ORDERS.ORDPROGRESS LEFT OUTER JOIN " _
                     & "s3ORDERSTATUS ON s3ORDERS.ORDSTATUS = s3ORDERSTATUS.SYSID ON " _
                     & "s3ORDERINFO.sORDERID = s3ORDERS.SYSID " _
                     & "WHERE(s3ORDERS.SYSID =" & sOrdNo & ")"
            ' A keyset cursor is needed for RecordCount to report a real count, since a
            ' forward-only cursor gives -1 and the > 0 checks would then never pass.
            rstReader.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            ' With no matching row, every control and flag keeps whatever value it held before
            ' this call.
            If rstReader.RecordCount > 0 Then

                ' myStatCode receives the status description (STATUS), not the short code that
                ' drives the branches below.
                myStatCode = rstReader.Fields("STATUS").Value

                ' Enquiry and held orders are fully editable and record no changes.
                If (rstReader.Fields("STATCODE").Value = "ENQ" Or rstReader.Fields("STATCODE").Value = "HORD") Then
                    bOrderLocked = False
                    bCantModify = False
                    bRecChanges = False

                    btnCallOffItems.Visible = False
                    btnConvBlanket.Visible = True

                ElseIf rstReader.Fields("STATCODE").Value = "BORD" Then
                    ' A BORD order is locked and unmodifiable and shows call-off items.
                    ' bRecChanges is not touched here, so it keeps its previous value.
                    bOrderLocked = True
                    bCantModify = True

                    btnCallOffItems.Visible = True
                    btnConvBlanket.Visible = False
                Else
                    ' Every other status records changes. Clearance of 9 or more unlocks the
                    ' order; below 9 it is locked, but bCantModify keeps its previous value in
                    ' this branch.
                    btnCallOffItems.Visible = False
                    btnConvBlanket.Visible = True

                    bRecChanges = True

                    If myDad.SecClear >= 9 Then

                        bOrderLocked = False
                        bCantModify = False
                    Else
                        bOrderLocked = True
                    End If
                End If

                '850 set the order colour
                Try
                    ' ORDCOL is read as an ARGB integer. If it is null or not convertible, the
                    ' exception is swallowed and the label keeps its current colours.
                    Dim col As Color = Color.FromArgb(rstReader.Fields("ORDCOL").Value)
                    Dim fontCol As Color
                    ' GetBrightness is HSL lightness, (max+min)/2 of the RGB channels. For
                    ' example, (255,255,128) gives (255+128)/2/255 ≈ 0.75, which selects black
                    ' text, while a dark navy gives white text.
                    If col.GetBrightness > 0.5 Then fontCol = Color.Black Else fontCol = Color.White

                    lblORDERNO.BackColor = col
                    lblORDERNO.ForeColor = fontCol
                Catch ex As Exception

                End Try


                ' The full name is built only when a forename exists. A record with only a surname
                ' shows an empty box.
                If s3GBCode.FixNull(rstReader.Fields("FORENAME").Value) = "" Then
                    txtSalesPerson.Text = ""
                Else
                    txtSalesPerson.Text = s3GBCode.FixNull(rstReader.Fields("FORENAME").Value) & " " & s3GBCode.FixNull(rstReader.Fields("SURNAME").Value)
                End If

                If s3GBCode.FixNull(rstReader.Fields("CFORENAME").Value) = "" Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = s3GBCode.FixNull(rstReader.Fields("CFORENAME").Value) & " " & s3GBCode.FixNull(rstReader.Fields("CSURNAME").Value)
                End If

                If s3GBCode.FixNull(rstReader.Fields("sREQDELDATE").Value) <> "" Then
                    ' Format turns the date into a dd/MM/yyyy string, and assigning it to DateTime
                    ' converts it back to a Date with the current culture.
                    dtpDelDate.DateTime = s3GBCode.FixNull(Format(rstReader.Fields("sREQDELDATE").Value, "dd/MM/yyyy"))
                Else
                    dtpDelDate.Text = ""
                End If
                txtCustRef.Text = s3GBCode.FixNull(rstReader.Fields("sCUSTREF").Value)

                'New Order form Section
                '----------------------
                txtDefRange.Text = s3GBCode.FixNull(rstReader.Fields("rRANGENAME").Value)

                ' cNAME is the carcass colour from the joined s3COLOURS row, while WTOP is the
                ' separately looked-up worktop colour.
                txtDefCarcass.Text = s3GBCode.FixNull(rstReader.Fields("cNAME").Value)
                txtDefWorktop.Text = s3GBCode.FixNull(rstReader.Fields("WTOP").Value)
                ' The worktop, door handle and drawer handle defaults are also kept in form
                ' fields, apart from their textboxes.
                sOrderWtop = s3GBCode.FixNull(rstReader.Fields("WTOP").Value)

                txtDefHandle.Text = s3GBCode.FixNull(rstReader.Fields("DEFHANDLE").Value)

                sOrderDoorHandle = s3GBCode.FixNull(rstReader.Fields("DEFHANDLE").Value)

                '6.2.0 populate the ranges c/box with the customer ranges
                '---------------------------------
                Dim rSQL As String = showRanges(True, False, False)
                ' The same rSQL is reused below to collect SYSID values, so the range query has to
                ' return both RRANGENAME and SYSID.
                Call PopComboBox(txtDefRange, rSQL, "RRANGENAME", False)


                'Ranges
                '6.2.2 generate a list of customer ranges
                '--------------------------------


                custRanges = ""
                Dim iCount As Integer = 0


                ' This runs on the OleDb connection, not the ADO connection, while the ADO
                ' recordset is still open.
                Dim cmdRanges As New OleDbCommand(rSQL, myDad.myOleConnection)
                Dim rdrRange As OleDbDataReader = cmdRanges.ExecuteReader()
                While rdrRange.Read()

                    ' Range ids 3 and 7 build "3,7,", and the trailing comma is removed below to
                    ' give "3,7". With no ranges the result stays empty.
                    custRanges = custRanges & rdrRange("SYSID") & ","


                End While

                If custRanges <> "" Then
                    custRanges = custRanges.Substring(0, custRanges.Length - 1)
                End If

                rdrRange.Close()
                cmdRanges.Dispose()


                'Item Ranges
                '---------------
                Dim rsql2 As String = showRanges(False, False, False)
                ' The item range combo is filled only when showRanges returns SQL. Otherwise it
                ' keeps its current list.
                If rsql2 <> "" Then
                    Call PopComboBox(txtItemRange, rsql2, "RRANGENAME", False)
                End If


                txtDefDrawerHandle.Text = s3GBCode.FixNull(rstReader.Fields("DRAWER").Value)

                sOrderDrawerHandle = s3GBCode.FixNull(rstReader.Fields("DRAWER").Value)

                txtCustBudget.Text = s3GBCode.FixNull(rstReader.Fields("sBUDGET").Value)


                ' Same string round-trip as the delivery date above.
                If s3GBCode.FixNull(rstReader.Fields("sAPPDATE").Value) <> "" Then
                    dtpReqAppDate.DateTime = Format(rstReader.Fields("sAPPDATE").Value, "dd/MM/yyyy")
                Else
                    dtpReqAppDate.Text = ""
                End If

                txtReqAppTime.Text = s3GBCode.FixNull(rstReader.Fields("sAPPTIME").Value)
                txtNotes.Text = s3GBCode.FixNull(rstReader.Fields("sNOTES").Value)
                txtIntNote.Text = s3GBCode.FixNull(rstReader.Fields("sNOTES2").Value)

                ' The raw value is copied first only to test for emptiness; a non-empty value is
                ' then replaced by its dd/MM/yyyy text.
                txtActDelDate.Text = s3GBCode.FixNull(rstReader.Fields("sACTDATE").Value)

                If txtActDelDate.Text <> "" Then
                    txtActDelDate.Text = Format(rstReader.Fields("sACTDATE").Value, "dd/MM/yyyy")
                End If


                'Returns Section
                If s3GBCode.FixNullBool(rstReader.Fields("sCOLLECTION").Value) Then
                    ' A collection flag marks this as a returns order and shows the credit and
                    ' collection panels.
                    pCredit.Visible = True
                    bReturnsOrder = True
                    pCollection.Visible = True
                    pCollectDate.Visible = True
                    txtCollectDate.Text = s3GBCode.FixNull(rstReader.Fields("sCOLLECTDATE").Value)
                    chkCollection.Checked = True
                    txtCollectRef.Text = s3GBCode.FixNull(rstReader.Fields("sCOLLECTREF").Value)
                    ' lblDELADDID is read here but not set, so it must already hold the delivery
                    ' address id. A match selects "same as delivery" and stores "0" as the
                    ' collection address.
                    If s3GBCode.FixNullInt(rstReader.Fields("sCOLLECTADDID").Value) = lblDELADDID.Text Then
                        rgCollDel.SelectedIndex = 0
                        pCollectionOther.Visible = False
                        lblCOLLDELID.Text = "0"
                        txtCustCollection.Text = ""
                    Else
                        rgCollDel.SelectedIndex = 1
                        pCollectionOther.Visible = True
                        lblCOLLDELID.Text = s3GBCode.FixNullInt(rstReader.Fields("sCOLLECTADDID").Value)
                        ' A collection address that differs from delivery is resolved in two
                        ' steps: from address to CUSTOMERID, then from customer to NAME.
                        Dim myID As Int64 = GetID("CUSTOMERID", "s3CUSTOMERADDRESSES", "SYSID=" & lblCOLLDELID.Text)
                        Dim iID As String = myID.ToString
                        txtCustCollection.Text = s3GBCode.FixNull(GetText("s3CUSTOMER", "NAME", "SYSID=" & iID))
                    End If
                Else
                    ' Clearing every collection control stops values from a previously loaded
                    ' returns order from lingering.
                    pCredit.Visible = False
                    bReturnsOrder = False
                    pCollection.Visible = False
                    pCollectDate.Visible = False
                    txtCollectDate.Text = ""
                    chkCollection.Checked = False
                    txtCollectRef.Text = ""
                    txtCustCollection.Text = ""
                End If

                ' The route id is reset on every load.
                lblROUTEID.Text = "0"
                lblORDSTATID.Text = s3GBCode.FixNullInt(rstReader.Fields("ORDSTATUS").Value)
                ' The in-store checkbox exists only for live orders, compared as text against
                ' cnstLIVEORDER.
                If lblORDSTATID.Text = s3GBCode.cnstLIVEORDER Then
                    'Instore COntrol
                    chkboxIStore.Visible = True
                    chkboxIStore.Checked = s3GBCode.FixNullBool(rstReader.Fields("INSTORE").Value)
                Else
                    chkboxIStore.Visible = False
                End If

                txtOrdStatus.Text = s3GBCode.FixNull(rstReader.Fields("STATUS").Value)
                txtOrdProgress.Text = s3GBCode.FixNull(rstReader.Fields("PROGRESS").Value)
                txtLinkOrder.Text = s3GBCode.FixNull(rstReader.Fields("LINKORDER").Value)
            End If

            rstReader.Close()

            ' This second query reads the seven order-type level descriptions and the two FOC
            ' reasons. The right join to s3ORDERS returns the order row even when it has no
            ' s3ORDERTYPE row, and those columns then show blank.
            strSQL = "SELECT s3ORDERTYPELEVEL1.lDESC AS LEVEL1, " _
                  & "s3ORDERTYPELEVEL2.lDESC AS LEVEL2, s3ORDERTYPELEVEL3.lDESC AS LEVEL3, " _
                  & "s3ORDERTYPELEVEL4.lDESC AS LEVEL4, s3ORDERTYPELEVEL5.lDESC AS LEVEL5, " _
                  & "s3ORDERTYPELEVEL6.lDESC AS LEVEL6, s3ORDERTYPELEVEL7.lDESC AS LEVEL7, " _
                  & "s3ORDERS.SYSID AS ORDERNO, s3ORDERFOCREASONS.fCODE AS FOCCODE1, " _
                  & "s3ORDERFOCREASONS.lDESC AS FOCDESC1, s3ORDERFOCREASONS_1.fCODE AS FOCCODE2, " _
                  & "s3ORDERFOCREASONS_1.lDESC AS FOCDESC2 " _
                  & "FROM s3ORDERTYPE " _
                  & "LEFT OUTER JOIN s3ORDERFOCREASONS AS s3ORDERFOCREASONS_1 " _
                  & "ON s3ORDERTYPE.sReason2 = s3ORDERFOCREASONS_1.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERFOCREASONS " _
                  & "ON s3ORDERTYPE.sReason1 = s3ORDERFOCREASONS.SYSID " _
                  & "RIGHT OUTER JOIN s3ORDERS " _
                  & "ON s3ORDERTYPE.sORDID = s3ORDERS.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERTYPELEVEL7 " _
                  & "ON s3ORDERTYPE.sLEVEL7 = s3ORDERTYPELEVEL7.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERTYPELEVEL6 " _
                  & "ON s3ORDERTYPE.sLEVEL6 = s3ORDERTYPELEVEL6.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERTYPELEVEL5 " _
                  & "ON s3ORDERTYPE.sLEVEL5 = s3ORDERTYPELEVEL5.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERTYPELEVEL4 " _
                  & "ON s3ORDERTYPE.sLEVEL4 = s3ORDERTYPELEVEL4.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERTYPELEVEL3 " _
                  & "ON s3ORDERTYPE.sLEVEL3 = s3ORDERTYPELEVEL3.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERTYPELEVEL2 " _
                  & "ON s3ORDERTYPE.sLEVEL2 = s3ORDERTYPELEVEL2.SYSID " _
                  & "LEFT OUTER JOIN s3ORDERTYPELEVEL1 " _
                  & "ON s3ORDERTYPE.sLEVEL1 = s3ORDERTYPELEVEL1.SYSID " _
                  & "WHERE(s3ORDERS.SYSID = " & sOrdNo & ")"
            rstReader.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rstReader.RecordCount > 0 Then

                txtLevel1.Text = s3GBCode.FixNull(rstReader.Fields("LEVEL1").Value)
                txtLevel2.Text = s3GBCode.FixNull(rstReader.Fields("LEVEL2").Value)
                txtLevel3.Text = s3GBCode.FixNull(rstReader.Fields("LEVEL3").Value)
                txtLevel4.Text = s3GBCode.FixNull(rstReader.Fields("LEVEL4").Value)
                txtLevel5.Text = s3GBCode.FixNull(rstReader.Fields("LEVEL5").Value)
                txtLevel6.Text = s3GBCode.FixNull(rstReader.Fields("LEVEL6").Value)
                txtLevel7.Text = s3GBCode.FixNull(rstReader.Fields("LEVEL7").Value)
                txtFOC1.Text = s3GBCode.FixNull(rstReader.Fields("FOCDESC1").Value)
                txtFOC2.Text = s3GBCode.FixNull(rstReader.Fields("FOCDESC2").Value)

            End If

            rstReader.Close()

            ' This third query reads the marketing source master and detail, the age group and the
            ' payment method. ISNULL turns a missing payment method into an empty string.
            strSQL = "SELECT s3ORDERS.*,s3ORDERINFO.*, MASTER.SOURCENAME AS MASTER, " _
                     & "DETAIL.SOURCENAME AS DETAIL, s3MARKETAGE.sAGEGROUP, ISNULL(agORDERPAYMENTMETHOD.sPAYMENT,'') AS PAYMETHOD " _
                     & "FROM s3ORDERINFO LEFT OUTER JOIN agORDERPAYMENTMETHOD ON s3ORDERINFO.SYSORDERPAYMENTMETHOD = agORDERPAYMENTMETHOD.SYSORDERPAYMENTMETHOD LEFT OUTER JOIN " _
                     & "s3MARKETLEADS AS DETAIL ON s3ORDERINFO.sSOURCEDETAIL = " _
                     & "DETAIL.SYSID LEFT OUTER JOIN " _
                     & "s3MARKETLEADS AS MASTER ON s3ORDERINFO.sSOURCEMASTER = MASTER.SYSID LEFT OUTER JOIN " _
                     & "s3MARKETAGE ON s3ORDERINFO.sAGE = s3MARKETAGE.SYSID RIGHT OUTER JOIN " _
                     & "s3ORDERS ON s3ORDERINFO.sORDERID = s3ORDERS.SYSID " _
                     & "WHERE(s3ORDERS.SYSID = " & sOrdNo & ")"
            rstReader.Open(strSQL, myDad.myConnection, ADODB.CursorTypeEnum.adOpenKeyset)

            If rstReader.RecordCount > 0 Then

                txtSourceMaster.Text = s3GBCode.FixNull(rstReader.Fields("MASTER").Value)
                txtSourceDetail.Text = s3GBCode.FixNull(rstReader.Fields("DETAIL").Value)
                ' No FixNull is needed here because the query's ISNULL already guarantees a
                ' non-null string.
                txtPaymentMethod.Text = rstReader.Fields("PAYMETHOD").Value
                txtCustAge.Text = s3GBCode.FixNull(rstReader.Fields("sAGEGROUP").Value)


            End If

            rstReader.Close()


        Catch ex As Exception
            ' The recordset is closed only when its State has the open bit set, because closing a
            ' closed recordset would throw inside the Catch.
            If rstReader IsNot Nothing AndAlso (rstReader.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rstReader.Close()
            ' Controls filled before the failure keep their new values, and the remaining ones
            ' keep their old values.
            s3GBCode.cMsgBoxOK("Ok", "There was an Error retrieving the Order Information.", "Error", False, False)
        End Try


    End Sub

    ''' <summary>
    ''' Returns the POIDs linked to order detail myID as one string. GROUP BY yields each POID once,
    ''' and COALESCE adds ", " only after the first id; for example, rows 12, 12, 15 give "12, 15".
    ''' The list is limited by the varchar(100) variable.
    ''' </summary>
    Private Function GetPONums(ByVal myID As String) As String
        Dim myItems As String = ""
        Dim Sql As String = ""


        sql = "DECLARE @POList varchar(100) " & vbCrLf & _
        "SELECT  @POList = COALESCE(@POList + ', ', '') + " & vbCrLf & _
        "CAST (POID AS varchar(50)) " & vbCrLf & _
        "FROM s3pocollation " & vbCrLf & _
        "WHERE orddetid = ? " & vbCrLf & _
        "group by poid " & vbCrLf & _
        "SELECT ISNULL(@POList,'') "

        Dim cmd As New OleDbCommand
        cmd.Connection = myDad.myOleConnection
        cmd.CommandText = sql
        ' OleDb binds by the position of the ? marker, so the parameter name is only a label and
        ' the single value fills the one placeholder.
        cmd.Parameters.AddWithValue("orddetid", myID)


        Try
            ' The DECLARE and the assignment SELECT produce no result set, so ExecuteScalar reads
            ' the final SELECT. Any error is swallowed and the empty string is kept.
            myItems = cmd.ExecuteScalar


        Catch ex As Exception

        End Try

        ' An empty string comes back when there are no linked POs (the ISNULL in the final SELECT)
        ' or when the query failed.
        Return myItems

    End Function

End Class
