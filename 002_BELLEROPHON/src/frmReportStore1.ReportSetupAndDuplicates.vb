' Handles three buttons on a DevExpress form, each working through the shared OleDb connection
' exposed by myDad. One clears two report setup tables and refills them from a fixed list of rows
' in a single SQL batch, taking each row key from s3GBCode.GetNewSeed. Another copies s3STOCKSUPPS
' to a time-stamped table, finds stock and range pairs that list the same supplier more than once,
' and deletes every row for each such pair except the one with the highest SYSID, reporting
' progress in lblStat. The third only calls setCloseDates. The handlers share no state beyond the
' connection and the form controls, and duplicate removal runs no delete unless the backup copy
' succeeded first.
Partial Public Class frmReportStore1
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the setup in one statement string: two TRUNCATEs and then 29 INSERTs, 5 grouping
    ''' rows and 24 analysis rows, sent to the server as a single batch. GetNewSeed is called once
    ''' per row while the string is built, so all 29 keys are requested before anything is sent.
    ''' Running the handler again gives the same rows with new keys rather than duplicates, because
    ''' both tables are emptied at the head of the batch.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Cursor.Current = Cursors.WaitCursor

        ' The TRUNCATEs must come before the INSERTs in the string. Put later, they would wipe the
        ' rows just inserted.
        Dim sSQL As String = "TRUNCATE TABLE agREPORTDIVISIONGROUPINGS;"
        sSQL = sSQL & " TRUNCATE TABLE agINTAKEANALYSIS2;"
        ' One grouping row per division ID. In insert order the DIVORDER values are 5, 4, 3, 1, 2,
        ' so DIVORDER, not the order of the INSERTs, carries the sequence 1 to 5. GROUPFILTER
        ' holds a comma-separated list of IDs and is an empty string for 27057806.
        sSQL = sSQL & " INSERT INTO [agREPORTDIVISIONGROUPINGS] ([SYSREPORTDIVISIONGROUPINGS],[IDIVISIONID],[GROUPID],[GROUPFILTER],[DIVORDER])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",27057804,'Customer Type','27058863',5)"
        sSQL = sSQL & " INSERT INTO [agREPORTDIVISIONGROUPINGS] ([SYSREPORTDIVISIONGROUPINGS],[IDIVISIONID],[GROUPID],[GROUPFILTER],[DIVORDER])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",27057805,'Sales Outlet','27058861,27058865,27058860',4)"
        sSQL = sSQL & " INSERT INTO [agREPORTDIVISIONGROUPINGS] ([SYSREPORTDIVISIONGROUPINGS],[IDIVISIONID],[GROUPID],[GROUPFILTER],[DIVORDER])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",27057807,'Customer Type','27058858,27058859,70566347,27058866',3)"
        sSQL = sSQL & " INSERT INTO [agREPORTDIVISIONGROUPINGS] ([SYSREPORTDIVISIONGROUPINGS],[IDIVISIONID],[GROUPID],[GROUPFILTER],[DIVORDER])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",27057803,'Customer Type','72429123',1)"
        ' Division 27057803 gets a grouping row here, but none of the 24 analysis rows below uses
        ' that ID.
        sSQL = sSQL & " INSERT INTO [agREPORTDIVISIONGROUPINGS] ([SYSREPORTDIVISIONGROUPINGS],[IDIVISIONID],[GROUPID],[GROUPFILTER],[DIVORDER])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",27057806,'Customer Type','',2)"


        ' Six analysis rows for division 27057804. sEquation joins its terms with ",+," tokens.
        ' Across the six rows fieldOrder runs 1, 2, 3, 4, 8, 5, so Units carries 8 and Total
        ' carries 5. Unlike the other divisions, iDIVISIONID is written as a quoted string here
        ' while IDIVISIONID in the grouping table is numeric.
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'[Furniture],+,[Tiling],+,[Floor]','FINANCIAL','','Furn',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,1,0,'27057804',-6943,-16777216,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'SolidSurfaces','FINANCIAL','','SolidSurf',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,2,0,'27057804',-6943,-16777216,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'Fitting,+,EnvCharge,+,TileFitting,+,FloorFitting,+,PartP,+,Carri/Del,+,LoadingOut,+,Covering','FINANCIAL','','Other',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,3,0,'27057804',-128,-8388608,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl','FINANCIAL','','Appl',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,4,0,'27057804',-6943,-16777216,NULL)"
        ' The Units row is the only STATISTICAL one, and with Total it is the only row with
        ' incLastYear, diffField and addToSum set to 1.
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'FLATPACKS,+,UNITS','STATISTICAL','','Units',1,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,1,8,1,'27057804',0,0,NULL)"
        ' Total is the only row with totField = 1. Its sOrdStatus list has four IDs, leaving out
        ' 27372371, while every other row has five.
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl,+,Furniture,+,Tiling,+,Floor,+,SolidSurfaces','FINANCIAL','','Total',1,'','27377427,27377428','','','27377439','','','27372372,57584120,27372370,72672367',1,1,5,1,'27057804',0,-65536,NULL)"


        ' Division 27057807 repeats the 27057804 rows value for value, except that colBGCol and
        ' colTextCol are NULL instead of numbers.
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'Furniture,+,Tiling,+,Floor','FINANCIAL','','Furn',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,1,0,'27057807',NULL,NULL,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'SolidSurfaces','FINANCIAL','','SolidSurf',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,2,0,'27057807',NULL,NULL,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'Fitting,+,EnvCharge,+,TileFitting,+,FloorFitting,+,PartP,+,Carri/Del,+,LoadingOut,+,Covering','FINANCIAL','','Other',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,3,0,'27057807',NULL,NULL,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl','FINANCIAL','','Appl',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,4,0,'27057807',NULL,NULL,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'FLATPACKS,+,UNITS','STATISTICAL','','Units',1,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,1,8,1,'27057807',NULL,NULL,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl,+,Furniture,+,Tiling,+,Floor,+,SolidSurfaces','FINANCIAL','','Total',1,'','27377427,27377428','','','27377439','','','27372372,57584120,27372370,72672367',1,1,5,1,'27057807',NULL,NULL,NULL)"


        ' This is the Furn row for 27057805. Its other four rows follow after the 27057806 block.
        ' It and the 27057806 Furn row keep two IDs in sOrdLvl2, while the remaining rows of both
        ' divisions keep only 27377427.
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'Furniture,+,Tiling,+,Floor','FINANCIAL','','Furn',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,1,0,'27057805',-6943,-8388608,NULL)"
        ' Division 27057806 gets all six rows. 27057805 gets five: Furn above, and SolidSurf,
        ' Other, Appl, Units and Total below.
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'Furniture,+,Tiling,+,Floor','FINANCIAL','','Furn',0,'','27377427,27377428','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,1,0,'27057806',-6943,-8388608,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'SolidSurfaces','FINANCIAL','','SolidSurf',0,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,2,0,'27057806',-6943,-16777216,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'Fitting,+,EnvCharge,+,TileFitting,+,FloorFitting,+,PartP,+,Carri/Del,+,LoadingOut,+,Covering','FINANCIAL','','Other',0,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,3,0,'27057806',0,0,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl','FINANCIAL','','Appl',0,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,4,0,'27057806',-6943,-16777216,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'FLATPACKS,+,UNITS','STATISTICAL','','Units',1,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,1,8,1,'27057806',0,0,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl,+,Furniture,+,Tiling,+,Floor,+,SolidSurfaces','FINANCIAL','','Total',1,'','27377427','','','27377439','','','27372372,57584120,27372370,72672367',1,1,5,1,'27057806',0,0,NULL)"


        ' The remaining 27057805 rows use the same values as the 27057806 block, apart from the
        ' division ID.
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'SolidSurfaces','FINANCIAL','','SolidSurf',0,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,2,0,'27057805',-6943,-16777216,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'Fitting,+,EnvCharge,+,TileFitting,+,FloorFitting,+,PartP,+,Carri/Del,+,LoadingOut,+,Covering','FINANCIAL','','Other',0,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,3,0,'27057805',0,0,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl','FINANCIAL','','Appl',0,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,0,4,0,'27057805',-6943,-16777216,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'FLATPACKS,+,UNITS','STATISTICAL','','Units',1,'','27377427','','','27377439','','','27372372,57584120,27372371,27372370,72672367',0,1,8,1,'27057805',0,0,NULL)"
        sSQL = sSQL & " INSERT INTO [agINTAKEANALYSIS2] ([sysIntakeAnalysis],[sEquation],[colType],[priceType],[colTitle],[incLastYear],[sOrdLvl1],[sOrdLvl2],[sOrdLvl3],[sOrdLvl4],[sOrdLvl5],[sOrdLvl6],[sOrdLvl7],[sOrdStatus],[totField],[diffField],[fieldOrder],[addToSum],[iDIVISIONID],[colBGCol],[colTextCol],[sTotalEquation])VALUES(" & s3GBCode.GetNewSeed(myDad) & ",'VATAppl,+,NonVATAppl,+,Furniture,+,Tiling,+,Floor,+,SolidSurfaces','FINANCIAL','','Total',1,'','27377427','','','27377439','','','27372372,57584120,27372370,72672367',1,1,5,1,'27057805',0,0,NULL)"


        ' ExecuteScalar runs the whole batch, and its return value is ignored. No transaction
        ' wraps the batch. Executing the command needs myDad.myOleConnection to be open already;
        ' otherwise the call throws, which lands in the Catch below.
        Dim myCMD As New OleDb.OleDbCommand(sSQL, myDad.myOleConnection)
        Try
            myCMD.ExecuteScalar()
        Catch ex As Exception
            s3GBCode.cMsgBoxOK("OK", "Error adding the analysis info. The report setup tables may be empty or only partly rebuilt: " & ex.Message, "Error", False, False)
        End Try

        ' The cursor is restored after both success and a caught failure, because the Catch only
        ' shows a message and does not rethrow.
        Cursor.Current = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A pair is chosen when some supplier appears more than once for it, but the delete then keeps
    ''' only the highest SYSID for the whole stock and range. For example, with rows SYSID 9
    ''' (supplier B), 10 and 11 (both supplier A), the pair qualifies, row 11 stays, and rows 9 and
    ''' 10 are both removed.
    ''' </summary>
    Private Sub btnRemDupSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemDupSuppliers.Click
        ' SimpleButton3 is disabled for the duration of the run. It is enabled again on both
        ' normal exit paths: a failed backup, and the end of the loop.
        SimpleButton3.Enabled = False
        Dim iRanges, iRecsRemoved, iProblems As Integer
        ' Two commands share one connection. tCMD_Sel feeds the reader, while tCMD_Del runs first
        ' the backup and then each delete, all while that reader is still open.
        Dim tCMD_Del As New OleDb.OleDbCommand
        Dim tCMD_Sel As New OleDb.OleDbCommand
        Dim tRDR_ As OleDb.OleDbDataReader
        tCMD_Del.Connection = myDad.myOleConnection
        tCMD_Sel.Connection = myDad.myOleConnection

        Dim sSQL As String = ""

        ' iRanges counts qualifying stock and range pairs, iRecsRemoved sums the rows the deletes
        ' affected, and iProblems counts deletes that threw.
        iRanges = 0
        iRecsRemoved = 0
        iProblems = 0

        lblStat.Text = "Backing up table..."
        lblStat.Refresh()
        ' The backup table name carries the time as ddMMyyyy_HHmm. A second run within the same
        ' minute targets an existing table, so SELECT INTO fails. A failure is reported and the
        ' handler returns before any delete runs.
        sSQL = "SELECT * INTO s3STOCKSUPPS_" & Format(Now(), "ddMMyyyy_HHmm").ToString & " FROM s3STOCKSUPPS"
        ' The backup runs on tCMD_Del before any query or delete, so the copy holds the table as
        ' it was before this run.
        tCMD_Del.CommandText = sSQL
        Try
            tCMD_Del.ExecuteScalar()
        Catch ex As Exception
            lblStat.Text = "Backup failed: " & ex.Message
            SimpleButton3.Enabled = True
            Exit Sub
        End Try

        ' The selected columns depend only on stock and range, never on supplier. DISTINCT
        ' therefore collapses a pair with several duplicated suppliers into one row. CNT counts
        ' all supplier rows for the pair, whatever the supplier.
        sSQL = "SELECT DISTINCT s3STOCKDESCRIPTION.sSTOCKID, s3STOCKDESCRIPTION.sOURCODE, s3RANGES.rRANGENAME, "
        sSQL += "(SELECT     COUNT(SYSID) AS CNT "
        sSQL += "FROM s3STOCKSUPPS "
        sSQL += "WHERE      (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sRANGEID = s3RANGES.SYSID)) AS CNT, "
        ' TOP (1) with ORDER BY ID DESC returns the largest SYSID for the pair. That row is the
        ' one the later delete keeps.
        sSQL += "(SELECT     TOP (1) SYSID AS ID "
        sSQL += "FROM          s3STOCKSUPPS AS s3STOCKSUPPS_3 "
        sSQL += "WHERE      (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sRANGEID = s3RANGES.SYSID) "
        sSQL += "ORDER BY ID DESC) AS STOCKSUPPID, s3RANGES.SYSID AS RANGEID "
        ' The outer joins reach every stock description. For a stock with no range, s3RANGES.SYSID
        ' is NULL, so the sRANGEID comparisons in the subqueries match nothing, the count is 0,
        ' and the "> 1" test drops the row.
        sSQL += "FROM         s3STOCKSUPPS AS s3STOCKSUPPS_2 RIGHT OUTER JOIN "
        sSQL += "s3STOCKRANGECOSTING ON s3STOCKSUPPS_2.sSTOCKID = s3STOCKRANGECOSTING.sSTOCKID AND "
        sSQL += "s3STOCKSUPPS_2.sRANGEID = s3STOCKRANGECOSTING.sRANGEID LEFT OUTER JOIN "
        sSQL += "s3RANGES ON s3STOCKRANGECOSTING.sRANGEID = s3RANGES.SYSID RIGHT OUTER JOIN "
        sSQL += "s3STOCKDESCRIPTION ON s3STOCKRANGECOSTING.sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID "
        ' This correlated count adds supplier to the match, so a pair passes only when one
        ' supplier occurs at least twice for that stock and range.
        sSQL += "WHERE     ((SELECT     COUNT(SYSID) AS CNT "
        sSQL += "FROM         s3STOCKSUPPS AS s3STOCKSUPPS_1 "
        sSQL += "WHERE     (sSTOCKID = s3STOCKDESCRIPTION.sSTOCKID) AND (sRANGEID = s3RANGES.SYSID) AND (sSUPPID = s3STOCKSUPPS_2.sSUPPID)) > 1) "
        ' The ordering only sets the sequence in which pairs are processed and counted in the
        ' progress label.
        sSQL += "ORDER BY s3STOCKDESCRIPTION.sOURCODE, s3RANGES.rRANGENAME"

        tCMD_Del.CommandText = sSQL
        ' Zero means no time limit: for the query, run on tCMD_Sel, and for every delete in the
        ' loop below.
        tCMD_Del.CommandTimeout = 0
        ' The select can scan the whole supplier table once per candidate row, which is why both
        ' commands run without a time limit.
        tCMD_Sel.CommandTimeout = 0
        lblStat.Text = "Retrieving records..."
        lblStat.Refresh()
        tCMD_Sel.CommandText = sSQL
        ' The reader is forward-only and stays open through the loop, holding the query's result
        ' while the deletes change s3STOCKSUPPS.
        tRDR_ = tCMD_Sel.ExecuteReader

        ' With no qualifying pairs the loop is skipped, all three counters stay 0, and the summary
        ' reports zeros.
        If tRDR_.HasRows Then
            While tRDR_.Read
                iRanges += 1
                ' OleDb binds "?" markers by position, not by name. The three values must be added
                ' in the order stock, range, kept SYSID; the "@" names passed below play no part
                ' in binding.
                sSQL = "DELETE FROM s3STOCKSUPPS WHERE sSTOCKID=? AND sRANGEID=? AND SYSID <> ?"
                tCMD_Del.CommandText = sSQL
                ' The parameters must be cleared on every pass. Without this they pile up across
                ' iterations and no longer match the three markers.
                tCMD_Del.Parameters.Clear()
                tCMD_Del.Parameters.AddWithValue("@sSTOCKID", tRDR_.Item("sSTOCKID"))
                tCMD_Del.Parameters.AddWithValue("@sRANGEID", tRDR_.Item("RANGEID"))
                tCMD_Del.Parameters.AddWithValue("@SYSID", tRDR_.Item("STOCKSUPPID"))
                Try
                    ' ExecuteNonQuery returns the affected row count. For a pair with CNT = 3, one
                    ' row survives and 2 is added here.
                    iRecsRemoved += tCMD_Del.ExecuteNonQuery
                Catch ex As Exception
                    ' A failed delete is counted and the loop moves on to the next pair. Rows
                    ' already deleted stay deleted, and the backup table still holds them.
                    iProblems += 1
                End Try
                ' The loop runs on the UI thread, so Refresh is needed to repaint the label while
                ' it works. The number shown is the count of pairs handled so far.
                lblStat.Text = iRanges.ToString
                lblStat.Refresh()
            End While
        End If
        ' The reader is closed only after the loop ends, because it stays open on the shared
        ' connection while the deletes run.
        tRDR_.Close()
        ' "products in ranges" is the number of stock and range pairs read, not a count of
        ' distinct products.
        lblStat.Text = "Done. " & iRanges.ToString & " products in ranges, " & iRecsRemoved.ToString & " records removed. " & iProblems.ToString & " errors."
        SimpleButton3.Enabled = True

    End Sub

    ''' <summary>
    ''' All the work happens in setCloseDates. This handler sets no cursor or status text of its
    ''' own.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        setCloseDates()
    End Sub
End Class
