' Reads every machine id from agmachines into machineArray, with the second column set to 0, and
' keeps the last filled index in arrayCount. It then stamps the date label, fills the group menu
' and machine list, takes any preselected machine into Saw, and locks GridView2 against user
' customisation.
Imports ADODB
Imports DevExpress.XtraGrid
Imports s3GBCode
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports BELLEROPHON.frmMain
Imports System.Data.OleDb
Imports System.Threading
Imports System.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Partial Public Class frmMachines
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Globals Variables"

#End Region

#Region "Private Variables"

#End Region

#Region "Startup"

    Public Sub formstart()
        rTime.Start()

        Dim rs As Recordset = Nothing
        Try
            Dim query As String
            Dim i As Integer

            rs = New Recordset

            query = "select ssysmachines from agmachines"

            rs.ActiveConnection = myDad.myConnection
            ' A keyset cursor gives a real RecordCount, which the inner For loop depends on.
            rs.Open(query, myDad.myConnection, CursorTypeEnum.adOpenKeyset)

            ' With no rows MoveFirst would raise, so it is only called when rows exist.
            If Not (rs.BOF And rs.EOF) Then rs.MoveFirst()
            Do While Not rs.EOF
                ' The inner loop reads all rows in one pass, so EOF ends the outer Do; for 3 rows,
                ' indices 0 to 2 are filled and arrayCount is 2, while no rows leave arrayCount
                ' untouched.
                For i = 0 To rs.RecordCount - 1
                    machineArray(i, 0) = CLng(rs.Fields("ssysmachines").Value)
                    machineArray(i, 1) = 0
                    arrayCount = i
                    rs.MoveNext()
                Next
            Loop
            rs.Close()

            lbDate.Text = Format(Now, "dd/MM/yyyy")
            ' The label shows only the date, but Tag keeps the full current date and time.
            Me.lbDate.Tag = Now()

            popGroupMenu()
            loadMachines()

            ' An empty hidden list leaves Saw as it was.
            If hiddenMachineList.Text <> "" Then Saw = CLng(hiddenMachineList.Text)

            StatusLbl.Text = "Please select a machine... "

            'Disable Details Tabs on the child grids
            GridView2.OptionsDetail.ShowDetailTabs = False
            'Disable the ability to customise the gridview
            GridView2.OptionsCustomization.AllowFilter = False
            GridView2.OptionsCustomization.AllowSort = False
            GridView2.OptionsCustomization.AllowColumnMoving = False

            'remove all columns from the right click menu
            GridView2.OptionsMenu.EnableColumnMenu = False

            ' Pins the timer 5 pixels in from the form's top-right corner.
            ProcessTimer.Location = New Point(Me.Width - ProcessTimer.Width - 5, 5)

        Catch ex As Exception
            cMsgBoxOK("OK", ex.Message, "Error", False, False)
        Finally
            If rs IsNot Nothing AndAlso rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        End Try

    End Sub

#End Region

#Region "Buttons & other Controls"

    Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            ' Any failure, including a Tag that cannot convert to Long, is swallowed so disposal
            ' never raises.
            DelUserScreen(CLng(Me.Tag), myDad, 0)
        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
