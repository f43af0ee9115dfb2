' Sets up the machine management form and loads its machine and downtime grids from the database
' through `MyDAD`'s connections, building SQL in the shared `mySQL` field. `formstart` loads
' machines and groups before downtime, because `PopDownTime` filters on the focused row of
' `GVMachines` or `GVGroup`. `PopDownTime` then focuses the first downtime row and copies its
' values into the editors. When the form is disposed, its flag on `mymum` is cleared and
' `DelUserScreen` is called.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraScheduler
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbParameter
Imports System.Data.OleDb.OleDbType
Imports System.Data.OleDb.OleDbParameterCollection
Imports DevExpress.XtraLayout
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports ADODB
Imports System.String

Partial Public Class frmMachineManagement
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub frmCapacityForecast_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Each step has its own Try so that a failure clearing the flag does not stop
        ' `DelUserScreen` from running.
        Try
            mymum.bMyMachManagement = False
        Catch ex As Exception

        End Try

        Try
            Call DelUserScreen(Me.Tag, myDAD, 0L)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub formstart()


        ' Hiding the text editor makes these combos selection-only, so users cannot type free
        ' text.
        cbROUTINGCHOICE.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        cbDispType.Properties.TextEditStyle = TextEditStyles.HideTextEditor

        DTSched.GoToDate(Today)

        Call PopMachines()
        Call popGroups()
        Call PopDownTime()

        DTStartDate.DateTime = Today
        DTEndDate.DateTime = Today.AddDays(1)

        DTStartTime.Time = Now
        ' Adding a day leaves the clock time unchanged, so the end time editor starts at the same
        ' time of day as the start time editor.
        DTEndTime.Time = Now.AddDays(1)

        ' This repeats the mapping done in `PopDownTime`: "DOWN" selects Downtime and "UP" selects
        ' Uptime. Any other type leaves the combo on "-select-".
        Select Case GVDownTime.GetFocusedRowCellValue("sTYPE".ToString)
            Case "DOWN"
                UpDowntimeCombo.SelectedItem = "Downtime"
            Case "UP"
                UpDowntimeCombo.SelectedItem = "Uptime"
        End Select

        Dim stSQLQueryString As New OleDbCommand
        stSQLQueryString.Connection = MyDAD.myOleConnection
        stSQLQueryString.CommandText = "s3SPAVGPARTS"

        Dim lngReturn As Long = 0
        ' If the scalar is Nothing or not numeric, the conversion throws and `TxtPPU` shows 0.
        Try
            lngReturn = CLng(stSQLQueryString.ExecuteScalar.ToString)
        Catch ex As Exception

        End Try
        TxtPPU.Text = lngReturn

        ' Failures while building the capacity schedule are ignored, so the form still opens with
        ' the grids already loaded.
        Try
            ShcedStart.DateTime = Today
            Call PopulateCapSched()
            CapSched.GoToDate(ShcedStart.DateTime)

        Catch ex As Exception

        End Try


    End Sub

    Public Sub PopMachines()

        mySQL = ""

        Dim MyRecordset As New ADODB.Recordset

        ' Only the aliased 'Machine Name' and 'Group' columns stay visible; the other selected
        ' columns are hidden below but remain in the table for code that reads the focused row.
        mySQL = " SELECT sSYSMACHINES, sMNAME as 'Machine Name', sCAPACITY, sGROUPNAME as 'Group', sGROUPID, sWEEKCAPACITY , sALERTFLAG, sALERTLIMIT , CapMon, CapTue, CapWed, CapThur, CapFri, CapSat, CapSun, sUSEWEEKEND"
        mySQL &= " FROM agMACHINES INNER JOIN "
        mySQL &= " agMACHINEGROUPS on agMACHINES.sGROUPID = sSYSMACHINEGROUPS "
        mySQL &= " ORDER BY sMNAME asc "


        MyRecordset.Open(mySQL, MyDAD.myConnection, 1, -1)


        Dim MyAdapter As New OleDbDataAdapter(mySQL, MyDAD.myOleConnection)

        Dim myTable As New DataTable("Machines")

        MyAdapter.Fill(myTable)

        GridMachines.DataSource = myTable

        ' The hides run in order inside one Try, so a missing column leaves every column after it
        ' visible.
        Try
            GVMachines.Columns("sSYSMACHINES").Visible = False
            GVMachines.Columns("sCAPACITY").Visible = False
            GVMachines.Columns("sGROUPID").Visible = False
            GVMachines.Columns("sWEEKCAPACITY").Visible = False
            GVMachines.Columns("sALERTFLAG").Visible = False
            GVMachines.Columns("sALERTLIMIT").Visible = False
            GVMachines.Columns("CapMon").Visible = False
            GVMachines.Columns("CapTue").Visible = False
            GVMachines.Columns("CapWed").Visible = False
            GVMachines.Columns("CapThur").Visible = False
            GVMachines.Columns("CapFri").Visible = False
            GVMachines.Columns("CapSat").Visible = False
            GVMachines.Columns("CapSun").Visible = False
            GVMachines.Columns("sUSEWEEKEND").Visible = False

        Catch ex As Exception

        End Try

        MyRecordset.Close()

    End Sub

    Public Sub PopDownTime()

        mySQL = ""

        Dim MyRecordset As New ADODB.Recordset

        mySQL = "SELECT sMNAME as 'Machine Name', sSTARTDATE as 'Start', sENDDATE as 'End' ,sREASON as 'Tag', sMACHINEID, sSYSDOWNTIME, sTYPE, sDAYSTART, sDAYEND"
        mySQL &= " FROM agMACHINEDOWNTIME inner join agMACHINES on agMACHINEDOWNTIME.sMACHINEID = sSYSMACHINES "

        ' Single quotes are doubled before embedding, so an id such as AB'C becomes AB''C in the
        ' literal. If no row is focused, `ToString` on Nothing throws, the catch swallows it, and
        ' the query runs with no WHERE clause, loading downtime for every machine.
        If chkSingleMachineDT.Checked Then
            Try
                mySQL &= "WHERE (agMACHINES.sSYSMACHINES = '" & GVMachines.GetFocusedRowCellValue("sSYSMACHINES").ToString.Replace("'", "''") & "')"
            Catch ex As Exception

            End Try
        Else
            Try
                mySQL &= "WHERE     (agMACHINES.sGROUPID = '" & GVGroup.GetFocusedRowCellValue("sSYSMACHINEGROUPS").ToString.Replace("'", "''") & "')"
            Catch ex As Exception

            End Try

        End If
        ' Sorting by start date puts the earliest downtime at row 0, which is the row focused
        ' below.
        mySQL &= " ORDER BY sSTARTDATE asc "


        MyRecordset.Open(mySQL, MyDAD.myConnection, 1, -1)


        Dim MyAdapter As New OleDbDataAdapter(mySQL, MyDAD.myOleConnection)

        Dim myTable As New DataTable("Downtime")

        MyAdapter.Fill(myTable)

        GridDT.DataSource = myTable
        Try
            GVDownTime.Columns("sMACHINEID").Visible = False
            GVDownTime.Columns("sSYSDOWNTIME").Visible = False
            GVDownTime.Columns("sTYPE").Visible = False
            GVDownTime.Columns("sDAYSTART").Visible = False
            GVDownTime.Columns("sDAYEND").Visible = False
        Catch ex As Exception

        End Try

        ' Row 0 is focused so the editor values read at the end come from the earliest downtime
        ' entry.
        GVDownTime.FocusedRowHandle = 0
        UpDowntimeCombo.Properties.TextEditStyle = TextEditStyles.HideTextEditor
        UpDowntimeCombo.Properties.Items.Clear()

        UpDowntimeCombo.Properties.Items.Add("-select-")
        UpDowntimeCombo.Properties.Items.Add("Uptime")
        UpDowntimeCombo.Properties.Items.Add("Downtime")

        ' Index 0 is the "-select-" placeholder, which stays selected unless the focused row's
        ' type is UP or DOWN.
        UpDowntimeCombo.SelectedIndex = 0


        MyRecordset.Close()

        PopCalender()

        ' With no downtime rows, the first read throws, and all these editors keep their previous
        ' values.
        Try
            TxtDTReason.Text = GVDownTime.GetFocusedRowCellValue("Tag").ToString
            DTStartDate.DateTime = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("Start".ToString))
            DTEndDate.DateTime = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("End".ToString))

            ' The same Start and End values feed both the date and time editors, so each pair
            ' shows one stored timestamp split into its date and time.
            DTStartTime.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("Start".ToString))
            DTEndTime.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("End".ToString))

            DTDayStart.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("sDAYSTART".ToString))
            DTDayEnd.Time = Convert.ToDateTime(GVDownTime.GetFocusedRowCellValue("sDAYEND".ToString))

            Select Case GVDownTime.GetFocusedRowCellValue("sTYPE")
                Case "DOWN"
                    UpDowntimeCombo.SelectedItem = "Downtime"
                Case "UP"
                    UpDowntimeCombo.SelectedItem = "Uptime"
            End Select


        Catch ex As Exception

        End Try

    End Sub

End Class
