' Loads the Campaign-type task names into two list boxes and maps the selected name back to a task
' ID. When a selected task has a stored document, the form shows the email-address choice and the
' preview button. getSelectedTask serves two kinds of caller: the selection events, which use its
' defaults, and callers that look up a campaign's stored task or customer task ID. Preview copies
' the task's document out of the database into a local file and opens it. getTasks fills the
' lists, so it must run before any selection can resolve a task.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Partial Public Class frmNewCampaign
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub lbCampTasks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCampTasks.Click
        getSelectedTask()
    End Sub


    Private Sub lbCampTasks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbCampTasks.SelectedIndexChanged
        getSelectedTask()
    End Sub
    ''' <summary>
    ''' When campaignID is 0, the ID comes from the selected item's name, with single quotes doubled
    ''' for the SQL literal. If nothing is selected, it returns 0. Otherwise the campaign row
    ''' supplies its customer task ID when taskType is "cust", and its standard task ID for any
    ''' other value.
    ''' </summary>
    Public Function getSelectedTask(Optional ByVal campaignID As Integer = 0, Optional ByRef taskType As String = "") As Integer


        Dim sTASKID As Integer = 0

        If campaignID = 0 Then
            If lbCampTasks.SelectedIndex > -1 Then
                sTASKID = s3GBCode.GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = '" & Replace(CStr(lbCampTasks.SelectedValue), "'", "''") & "'", myDad)

                ' Only the selection path changes the form's controls; campaign lookups leave them
                ' as they are.
                If hasDocument(sTASKID) = True Then
                    rgSendEmailAddress.Visible = True
                    rgSendEmailAddress.SelectedIndex = 0
                    btnPreviewDoc.Visible = True

                Else
                    rgSendEmailAddress.Visible = False
                    rgSendEmailAddress.SelectedIndex = -1
                    btnPreviewDoc.Visible = False
                End If

            End If
        Else
            If taskType = "cust" Then
                sTASKID = s3GBCode.GetID("SYSCUSTTASKID", "AGCAMPAIGNS", "SYSCAMPAIGNID = " & campaignID, myDad)

            Else
                sTASKID = s3GBCode.GetID("SYSTASKID", "AGCAMPAIGNS", "SYSCAMPAIGNID = " & campaignID, myDad)

            End If
        End If

        Return sTASKID


        End Function

    ''' <summary>
    ''' Counts the task rows with this ID whose DOCUMENTNAME is neither null nor empty, so any count
    ''' above zero means a document exists.
    ''' </summary>
    Public Function hasDocument(ByVal sTASKID As Integer) As Boolean


        ' Reuses the form's shared command, so each call overwrites its connection and text.
        myCMD.Connection = myDad.myOleConnection

        myCMD.CommandText = "SELECT COUNT(SYSTASKADMIN) FROM AGTASKADMIN WHERE (DOCUMENTNAME IS NOT NULL and DOCUMENTNAME <> '') AND SYSTASKADMIN = " & sTASKID

        Dim hasdoc As Long
        hasdoc = s3GBCode.FixNullInt(myCMD.ExecuteScalar)

        If hasdoc > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub frmNewCampaign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblMessage.Text = ""


    End Sub

    Private Sub btnPreviewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewDoc.Click


        Dim sTASKID As Integer = s3GBCode.GetID("SYSTASKADMIN", "AGTASKADMIN", "STASKNAME = '" & Replace(CStr(lbCampTasks.SelectedValue), "'", "''") & "'", myDad)
        Dim filename As String
        filename = s3GBCode.GetText("DOCUMENTNAME", "AGTASKADMIN", "SYSTASKADMIN = " & sTASKID, myDad)
        ' Writes the stored document to cnstFILEPATH plus its name, then opens that file with the
        ' program the shell associates with it.
        s3GBCode.GetFileFromDB("taskDOCUMENT", "AGTASKADMIN", "DOCUMENTNAME = '" & Replace(filename, "'", "''") & "'", s3GBCode.cnstFILEPATH & filename, myDad)
        System.Diagnostics.Process.Start(s3GBCode.cnstFILEPATH & filename)
    End Sub
    Public Sub getTasks()

        myCMD.Connection = myDad.myOleConnection
        lbCampTasks.Items.Clear()
        lbCampCustTasks.Items.Clear()
        Dim myRS As New ADODB.Recordset
        myRS.ActiveConnection = myDad.myConnection
        ' Both list boxes get the same names in the same alphabetical order.
        myRS.Open("SELECT STASKNAME FROM AGTASKADMIN WHERE STASKTYPE = 'Campaign' ORDER BY STASKNAME")

        If myRS.EOF = False Then
            myRS.MoveFirst()
            Do While myRS.EOF = False
                lbCampTasks.Items.Add(myRS.Fields("sTASKNAME").Value)
                lbCampCustTasks.Items.Add(myRS.Fields("sTASKNAME").Value)
                myRS.MoveNext()
            Loop
        End If
        myRS.Close()
        ' Adding a campaign stays disabled until at least one Campaign task exists.
        If lbCampTasks.ItemCount > 0 Then
            btnAddCampaign.Enabled = True
        Else
            btnAddCampaign.Enabled = False
        End If
    End Sub
End Class
