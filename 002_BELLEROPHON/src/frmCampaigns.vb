''' <summary>
''' Hosts three child forms inside tab pages (new campaign, campaign history, campaign progress),
''' each embedded as a non-top-level control that fills its tab. initPage links each child to the
''' owning form, to this form and to one another, then loads tasks and campaigns. On load, every
''' control gets a hover handler that opens help, and disposal clears a flag on the owner.
''' </summary>
Public Class frmCampaigns
    ''' <summary>
    ''' Must be set before initPage, and before the form is disposed, because both use it.
    ''' </summary>
    Public myDad As frmBellerophon
    ''' <summary>
    ''' The history and progress forms are created once and reused, while initPage builds a new
    ''' campaign form on every call.
    ''' </summary>
    Public myCampaignHist As New frmCampaignHistory
    Public myCampaignProg As New frmCampaignProgress

    Sub initPage()

        Dim myNewCampaign As New frmNewCampaign
        myNewCampaign.myDad = myDad
        tbAddCampaign.Controls.Clear()

        ' A Form can only be added to another control's Controls collection once TopLevel is
        ' False.
        myNewCampaign.TopLevel = False
        myNewCampaign.Dock = DockStyle.Fill
        myNewCampaign.Visible = True
        myNewCampaign.getTasks()
        myNewCampaign.myCampaigns = Me

        tbAddCampaign.Controls.Add(myNewCampaign)


        tbCampaignHist.Controls.Clear()
        myCampaignHist.TopLevel = False
        myCampaignHist.Dock = DockStyle.Fill
        myCampaignHist.myDad = myDad
        myCampaignHist.myCampaignMain = Me
        myCampaignHist.myNewCampaign = myNewCampaign
        myCampaignHist.Visible = True
        tbCampaignHist.Controls.Add(myCampaignHist)

        ' This link is set before getCampaigns runs, so that call sees the history form.
        myNewCampaign.myCampHist = myCampaignHist
        myNewCampaign.getCampaigns(0, False)

        myCampaignProg.myDad = myDad
        myCampaignProg.myCampaignMain = Me

        tbCampaignProg.Controls.Clear()
        myCampaignProg.TopLevel = False
        myCampaignProg.Dock = DockStyle.Fill
        myCampaignProg.myDad = myDad
        myCampaignProg.myCampaignMain = Me
        myCampaignProg.Visible = True

        tbCampaignProg.Controls.Add(myCampaignProg)

    End Sub

    Private Sub frmCampaigns_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        myDad.bCRMCampaigns = False
    End Sub

    Private Sub DoHelp(ByVal sender As Object, ByVal e As EventArgs)
        Dim cTag As String
        Try
            ' sender is late-bound, so a sender without Text falls back to "Help", as does empty
            ' text.
            cTag = sender.text
        Catch ex As Exception
            cTag = "Help"
        End Try
        If cTag = "" Then
            cTag = "Help"
        End If
        ShowHelp(Me.Name, sender.Name, myDad, cTag, Nothing)
    End Sub

    Private Sub ItterateControls(ByVal ParentCont As Control)

        Dim oCont As Control
        For Each oCont In ParentCont.Controls
            ' Children are handled first, so every nested control gets the hover handler; calling
            ' this twice would attach it twice.
            If oCont.Controls.Count > 0 Then ItterateControls(oCont)
            Try
                AddHandler oCont.MouseHover, AddressOf DoHelp
            Catch ex As Exception

            End Try
        Next

    End Sub

    Private Sub frmMachineManagement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only controls present at load time get hover help.
        ItterateControls(Me)

    End Sub

End Class
