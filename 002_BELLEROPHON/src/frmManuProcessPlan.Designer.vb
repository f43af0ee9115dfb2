Partial Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.xtcColours = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.pHiddenControls = New DevExpress.XtraEditors.PanelControl
        Me.hiddengroupdefault = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddengroupidlist = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddenCheckList = New DevExpress.XtraEditors.ListBoxControl
        Me.hiddenCutCapPlanList = New DevExpress.XtraEditors.ListBoxControl
        Me.gcColRank = New DevExpress.XtraGrid.GridControl
        Me.gvColRank = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.btnRankCols = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.gcColours = New DevExpress.XtraGrid.GridControl
        Me.gvColours = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.btnRefreshCols = New DevExpress.XtraEditors.SimpleButton
        Me.clbDays = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.cboxDayList = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tbAvParts = New DevExpress.XtraEditors.TextEdit
        Me.btnAddSlotsToDay = New DevExpress.XtraEditors.SimpleButton
        Me.tbWeeksToPull = New DevExpress.XtraEditors.ButtonEdit
        Me.tbDailyCap = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.tbWeekCap = New DevExpress.XtraEditors.ButtonEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.xscMain = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pSun = New DevExpress.XtraEditors.PanelControl
        Me.xscSun = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pSunExtra = New DevExpress.XtraEditors.PanelControl
        Me.tbSun6Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSun5Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSun4Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSun3Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSun2Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSun1Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSun6Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSun5Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSun4Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSun3Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSun2Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSun1Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSun6 = New DevExpress.XtraEditors.TextEdit
        Me.tbSun5 = New DevExpress.XtraEditors.TextEdit
        Me.tbSun4 = New DevExpress.XtraEditors.TextEdit
        Me.tbSun3 = New DevExpress.XtraEditors.TextEdit
        Me.tbSun2 = New DevExpress.XtraEditors.TextEdit
        Me.tbSun1 = New DevExpress.XtraEditors.TextEdit
        Me.tbSunCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.pSat = New DevExpress.XtraEditors.PanelControl
        Me.xscSat = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pSatExtra = New DevExpress.XtraEditors.PanelControl
        Me.tbSat6Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSat5Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSat4Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSat3Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSat2Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSat1Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbSat6Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSat5Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSat4Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSat3Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSat2Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSat1Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbSat6 = New DevExpress.XtraEditors.TextEdit
        Me.tbSat5 = New DevExpress.XtraEditors.TextEdit
        Me.tbSat4 = New DevExpress.XtraEditors.TextEdit
        Me.tbSat3 = New DevExpress.XtraEditors.TextEdit
        Me.tbSat2 = New DevExpress.XtraEditors.TextEdit
        Me.tbSat1 = New DevExpress.XtraEditors.TextEdit
        Me.tbSatCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.pFri = New DevExpress.XtraEditors.PanelControl
        Me.xscFri = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pFriExtra = New DevExpress.XtraEditors.PanelControl
        Me.tbFri6Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbFri5Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbFri4Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbFri3Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbFri2Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbFri1Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbFri6Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbFri5Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbFri4Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbFri3Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbFri2Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbFri1Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbFri6 = New DevExpress.XtraEditors.TextEdit
        Me.tbFri5 = New DevExpress.XtraEditors.TextEdit
        Me.tbFri4 = New DevExpress.XtraEditors.TextEdit
        Me.tbFri3 = New DevExpress.XtraEditors.TextEdit
        Me.tbFri2 = New DevExpress.XtraEditors.TextEdit
        Me.tbFri1 = New DevExpress.XtraEditors.TextEdit
        Me.tbFriCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.pThu = New DevExpress.XtraEditors.PanelControl
        Me.xscThu = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pThuExtra = New DevExpress.XtraEditors.PanelControl
        Me.tbThu6Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbThu5Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbThu4Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbThu3Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbThu2Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbThu1Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbThu6Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbThu5Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbThu4Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbThu3Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbThu2Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbThu1Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbThu6 = New DevExpress.XtraEditors.TextEdit
        Me.tbThu5 = New DevExpress.XtraEditors.TextEdit
        Me.tbThu4 = New DevExpress.XtraEditors.TextEdit
        Me.tbThu3 = New DevExpress.XtraEditors.TextEdit
        Me.tbThu2 = New DevExpress.XtraEditors.TextEdit
        Me.tbThu1 = New DevExpress.XtraEditors.TextEdit
        Me.tbThuCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.pWed = New DevExpress.XtraEditors.PanelControl
        Me.xscWed = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pWedExtra = New DevExpress.XtraEditors.PanelControl
        Me.tbWed6Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbWed5Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbWed4Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbWed3Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbWed2Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbWed1Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbWed6Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbWed5Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbWed4Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbWed3Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbWed2Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbWed1Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbWed6 = New DevExpress.XtraEditors.TextEdit
        Me.tbWed5 = New DevExpress.XtraEditors.TextEdit
        Me.tbWed4 = New DevExpress.XtraEditors.TextEdit
        Me.tbWed3 = New DevExpress.XtraEditors.TextEdit
        Me.tbWed2 = New DevExpress.XtraEditors.TextEdit
        Me.tbWed1 = New DevExpress.XtraEditors.TextEdit
        Me.tbWedCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.pTue = New DevExpress.XtraEditors.PanelControl
        Me.xscTue = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pTueExtra = New DevExpress.XtraEditors.PanelControl
        Me.tbTue6Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbTue5Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbTue4Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbTue3Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbTue2Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbTue1Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbTue6Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbTue5Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbTue4Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbTue3Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbTue2Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbTue1Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbTue6 = New DevExpress.XtraEditors.TextEdit
        Me.tbTue5 = New DevExpress.XtraEditors.TextEdit
        Me.tbTue4 = New DevExpress.XtraEditors.TextEdit
        Me.tbTue3 = New DevExpress.XtraEditors.TextEdit
        Me.tbTue2 = New DevExpress.XtraEditors.TextEdit
        Me.tbTue1 = New DevExpress.XtraEditors.TextEdit
        Me.tbTueCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.pMon = New DevExpress.XtraEditors.PanelControl
        Me.xscMon = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pMonExtra = New DevExpress.XtraEditors.PanelControl
        Me.tbMon6Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbMon5Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbMon4Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbMon3Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbMon2Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbMon1Cap = New DevExpress.XtraEditors.TextEdit
        Me.tbMon6Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbMon5Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbMon4Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbMon3Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbMon2Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbMon1Perc = New DevExpress.XtraEditors.TextEdit
        Me.tbMon6 = New DevExpress.XtraEditors.TextEdit
        Me.tbMon5 = New DevExpress.XtraEditors.TextEdit
        Me.tbMon4 = New DevExpress.XtraEditors.TextEdit
        Me.tbMon3 = New DevExpress.XtraEditors.TextEdit
        Me.tbMon2 = New DevExpress.XtraEditors.TextEdit
        Me.tbMon1 = New DevExpress.XtraEditors.TextEdit
        Me.tbMonCap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.btnRefreshSlots = New DevExpress.XtraEditors.SimpleButton
        Me.txtgroupcap = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cutCapPlanDropDown = New DevExpress.XtraEditors.ComboBoxEdit
        Me.groupcombo = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.cmBlank = New System.Windows.Forms.ContextMenuStrip(Me.components)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.xtcColours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xtcColours.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.pHiddenControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pHiddenControls.SuspendLayout()
        CType(Me.hiddengroupdefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddengroupidlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenCheckList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hiddenCutCapPlanList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcColRank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvColRank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.gcColours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvColours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clbDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cboxDayList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbAvParts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWeeksToPull.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbDailyCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWeekCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.xscMain.SuspendLayout()
        CType(Me.pSun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSun.SuspendLayout()
        Me.xscSun.SuspendLayout()
        CType(Me.pSunExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun6Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun5Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun4Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun3Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun2Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun1Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun6Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun5Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun4Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun3Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun2Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun1Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSun1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSunCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pSat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pSat.SuspendLayout()
        Me.xscSat.SuspendLayout()
        CType(Me.pSatExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat6Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat5Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat4Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat3Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat2Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat1Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat6Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat5Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat4Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat3Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat2Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat1Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSat1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbSatCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pFri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pFri.SuspendLayout()
        Me.xscFri.SuspendLayout()
        CType(Me.pFriExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri6Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri5Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri4Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri3Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri2Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri1Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri6Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri5Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri4Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri3Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri2Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri1Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFri1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbFriCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pThu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pThu.SuspendLayout()
        Me.xscThu.SuspendLayout()
        CType(Me.pThuExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu6Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu5Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu4Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu3Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu2Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu1Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu6Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu5Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu4Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu3Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu2Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu1Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThu1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbThuCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pWed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pWed.SuspendLayout()
        Me.xscWed.SuspendLayout()
        CType(Me.pWedExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed6Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed5Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed4Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed3Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed2Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed1Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed6Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed5Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed4Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed3Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed2Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed1Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWed1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWedCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pTue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pTue.SuspendLayout()
        Me.xscTue.SuspendLayout()
        CType(Me.pTueExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue6Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue5Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue4Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue3Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue2Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue1Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue6Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue5Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue4Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue3Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue2Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue1Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTue1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbTueCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pMon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pMon.SuspendLayout()
        Me.xscMon.SuspendLayout()
        CType(Me.pMonExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon6Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon5Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon4Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon3Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon2Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon1Cap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon6Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon5Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon4Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon3Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon2Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon1Perc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMon1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbMonCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtgroupcap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cutCapPlanDropDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupcombo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.xtcColours)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.clbDays)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.xscMain)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(868, 638)
        Me.SplitContainerControl1.SplitterPosition = 224
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'xtcColours
        '
        Me.xtcColours.AllowDrop = True
        Me.xtcColours.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xtcColours.AppearancePage.HeaderActive.Options.UseFont = True
        Me.xtcColours.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xtcColours.Location = New System.Drawing.Point(0, 234)
        Me.xtcColours.Name = "xtcColours"
        Me.xtcColours.SelectedTabPage = Me.XtraTabPage1
        Me.xtcColours.Size = New System.Drawing.Size(224, 404)
        Me.xtcColours.TabIndex = 20
        Me.xtcColours.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PanelControl6)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(215, 373)
        Me.XtraTabPage1.Text = "Colour Ranking"
        '
        'PanelControl6
        '
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.pHiddenControls)
        Me.PanelControl6.Controls.Add(Me.gcColRank)
        Me.PanelControl6.Controls.Add(Me.LabelControl15)
        Me.PanelControl6.Controls.Add(Me.btnRankCols)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(215, 373)
        Me.PanelControl6.TabIndex = 12
        '
        'pHiddenControls
        '
        Me.pHiddenControls.Controls.Add(Me.hiddengroupdefault)
        Me.pHiddenControls.Controls.Add(Me.hiddengroupidlist)
        Me.pHiddenControls.Controls.Add(Me.hiddenCheckList)
        Me.pHiddenControls.Controls.Add(Me.hiddenCutCapPlanList)
        Me.pHiddenControls.Location = New System.Drawing.Point(100, 48)
        Me.pHiddenControls.Name = "pHiddenControls"
        Me.pHiddenControls.Size = New System.Drawing.Size(108, 61)
        Me.pHiddenControls.TabIndex = 450
        Me.pHiddenControls.Visible = False
        '
        'hiddengroupdefault
        '
        Me.hiddengroupdefault.Location = New System.Drawing.Point(0, 57)
        Me.hiddengroupdefault.Name = "hiddengroupdefault"
        Me.hiddengroupdefault.Size = New System.Drawing.Size(125, 61)
        Me.hiddengroupdefault.TabIndex = 449
        Me.hiddengroupdefault.Visible = False
        '
        'hiddengroupidlist
        '
        Me.hiddengroupidlist.Location = New System.Drawing.Point(60, 3)
        Me.hiddengroupidlist.Name = "hiddengroupidlist"
        Me.hiddengroupidlist.Size = New System.Drawing.Size(125, 61)
        Me.hiddengroupidlist.TabIndex = 448
        Me.hiddengroupidlist.Visible = False
        '
        'hiddenCheckList
        '
        Me.hiddenCheckList.Location = New System.Drawing.Point(0, 3)
        Me.hiddenCheckList.Name = "hiddenCheckList"
        Me.hiddenCheckList.Size = New System.Drawing.Size(125, 61)
        Me.hiddenCheckList.TabIndex = 447
        Me.hiddenCheckList.Visible = False
        '
        'hiddenCutCapPlanList
        '
        Me.hiddenCutCapPlanList.Location = New System.Drawing.Point(60, 57)
        Me.hiddenCutCapPlanList.Name = "hiddenCutCapPlanList"
        Me.hiddenCutCapPlanList.Size = New System.Drawing.Size(125, 61)
        Me.hiddenCutCapPlanList.TabIndex = 446
        Me.hiddenCutCapPlanList.Visible = False
        '
        'gcColRank
        '
        Me.gcColRank.AllowDrop = True
        Me.gcColRank.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcColRank.EmbeddedNavigator
        '
        Me.gcColRank.EmbeddedNavigator.Name = ""
        Me.gcColRank.Location = New System.Drawing.Point(0, 13)
        Me.gcColRank.MainView = Me.gvColRank
        Me.gcColRank.Name = "gcColRank"
        Me.gcColRank.Size = New System.Drawing.Size(215, 338)
        Me.gcColRank.TabIndex = 10
        Me.gcColRank.TabStop = False
        Me.gcColRank.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvColRank})
        '
        'gvColRank
        '
        Me.gvColRank.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvColRank.GridControl = Me.gcColRank
        Me.gvColRank.Name = "gvColRank"
        Me.gvColRank.OptionsBehavior.Editable = False
        Me.gvColRank.OptionsCustomization.AllowColumnMoving = False
        Me.gvColRank.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvColRank.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.gvColRank.OptionsView.ColumnAutoWidth = False
        Me.gvColRank.OptionsView.ShowGroupPanel = False
        Me.gvColRank.OptionsView.ShowIndicator = False
        '
        'LabelControl15
        '
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl15.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl15.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(215, 13)
        Me.LabelControl15.TabIndex = 451
        Me.LabelControl15.Text = "Drag a Colour to a slot"
        '
        'btnRankCols
        '
        Me.btnRankCols.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRankCols.Location = New System.Drawing.Point(0, 351)
        Me.btnRankCols.Name = "btnRankCols"
        Me.btnRankCols.Size = New System.Drawing.Size(215, 22)
        Me.btnRankCols.TabIndex = 11
        Me.btnRankCols.Text = "Rank Colours"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.gcColours)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage2.Controls.Add(Me.btnRefreshCols)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(215, 373)
        Me.XtraTabPage2.Text = "Available Colours"
        '
        'gcColours
        '
        Me.gcColours.AllowDrop = True
        Me.gcColours.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gcColours.EmbeddedNavigator
        '
        Me.gcColours.EmbeddedNavigator.Name = ""
        Me.gcColours.Location = New System.Drawing.Point(0, 13)
        Me.gcColours.MainView = Me.gvColours
        Me.gcColours.Name = "gcColours"
        Me.gcColours.Size = New System.Drawing.Size(215, 338)
        Me.gcColours.TabIndex = 12
        Me.gcColours.TabStop = False
        Me.gcColours.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvColours})
        '
        'gvColours
        '
        Me.gvColours.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvColours.GridControl = Me.gcColours
        Me.gvColours.Name = "gvColours"
        Me.gvColours.OptionsBehavior.Editable = False
        Me.gvColours.OptionsCustomization.AllowColumnMoving = False
        Me.gvColours.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvColours.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.gvColours.OptionsView.ColumnAutoWidth = False
        Me.gvColours.OptionsView.ShowGroupPanel = False
        Me.gvColours.OptionsView.ShowIndicator = False
        '
        'LabelControl16
        '
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl16.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControl16.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(215, 13)
        Me.LabelControl16.TabIndex = 452
        Me.LabelControl16.Text = "Drag a Colour to a slot"
        '
        'btnRefreshCols
        '
        Me.btnRefreshCols.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnRefreshCols.Location = New System.Drawing.Point(0, 351)
        Me.btnRefreshCols.Name = "btnRefreshCols"
        Me.btnRefreshCols.Size = New System.Drawing.Size(215, 22)
        Me.btnRefreshCols.TabIndex = 13
        Me.btnRefreshCols.Text = "Refresh List"
        '
        'clbDays
        '
        Me.clbDays.CheckOnClick = True
        Me.clbDays.Dock = System.Windows.Forms.DockStyle.Top
        Me.clbDays.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Monday", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Tuesday", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Wednesday", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Thursday", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Friday", System.Windows.Forms.CheckState.Checked), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Saturday"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("Sunday")})
        Me.clbDays.Location = New System.Drawing.Point(0, 147)
        Me.clbDays.MultiColumn = True
        Me.clbDays.Name = "clbDays"
        Me.clbDays.Size = New System.Drawing.Size(224, 87)
        Me.clbDays.TabIndex = 5
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.cboxDayList)
        Me.PanelControl2.Controls.Add(Me.tbAvParts)
        Me.PanelControl2.Controls.Add(Me.btnAddSlotsToDay)
        Me.PanelControl2.Controls.Add(Me.tbWeeksToPull)
        Me.PanelControl2.Controls.Add(Me.tbDailyCap)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.tbWeekCap)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(224, 147)
        Me.PanelControl2.TabIndex = 19
        '
        'cboxDayList
        '
        Me.cboxDayList.Location = New System.Drawing.Point(3, 120)
        Me.cboxDayList.Name = "cboxDayList"
        Me.cboxDayList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboxDayList.Properties.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        Me.cboxDayList.Size = New System.Drawing.Size(95, 20)
        Me.cboxDayList.TabIndex = 40
        '
        'tbAvParts
        '
        Me.tbAvParts.EditValue = "0"
        Me.tbAvParts.Location = New System.Drawing.Point(100, 31)
        Me.tbAvParts.Name = "tbAvParts"
        Me.tbAvParts.Properties.ReadOnly = True
        Me.tbAvParts.Size = New System.Drawing.Size(58, 20)
        Me.tbAvParts.TabIndex = 18
        '
        'btnAddSlotsToDay
        '
        Me.btnAddSlotsToDay.Location = New System.Drawing.Point(100, 120)
        Me.btnAddSlotsToDay.Name = "btnAddSlotsToDay"
        Me.btnAddSlotsToDay.Size = New System.Drawing.Size(124, 20)
        Me.btnAddSlotsToDay.TabIndex = 22
        Me.btnAddSlotsToDay.Text = "Add 2 Slots to Day"
        '
        'tbWeeksToPull
        '
        Me.tbWeeksToPull.EditValue = "0"
        Me.tbWeeksToPull.Location = New System.Drawing.Point(100, 93)
        Me.tbWeeksToPull.Name = "tbWeeksToPull"
        Me.tbWeeksToPull.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Left, "Update", 55, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing)})
        Me.tbWeeksToPull.Size = New System.Drawing.Size(121, 20)
        Me.tbWeeksToPull.TabIndex = 14
        '
        'tbDailyCap
        '
        Me.tbDailyCap.EditValue = "0"
        Me.tbDailyCap.Location = New System.Drawing.Point(100, 58)
        Me.tbDailyCap.Name = "tbDailyCap"
        Me.tbDailyCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "Calculate", 55, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing)})
        Me.tbDailyCap.Properties.ReadOnly = True
        Me.tbDailyCap.Size = New System.Drawing.Size(121, 20)
        Me.tbDailyCap.TabIndex = 17
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(3, 8)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Weekly Capacity"
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(3, 60)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl7.TabIndex = 14
        Me.LabelControl7.Text = "Daily Capacity"
        '
        'tbWeekCap
        '
        Me.tbWeekCap.EditValue = "0"
        Me.tbWeekCap.Location = New System.Drawing.Point(100, 5)
        Me.tbWeekCap.Name = "tbWeekCap"
        Me.tbWeekCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Left, "Update", 55, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing)})
        Me.tbWeekCap.Size = New System.Drawing.Size(121, 20)
        Me.tbWeekCap.TabIndex = 12
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(3, 34)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl6.TabIndex = 16
        Me.LabelControl6.Text = "Average Parts"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(3, 77)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(100, 35)
        Me.LabelControl5.TabIndex = 15
        Me.LabelControl5.Text = "Default Weeks to Pull Orders Through"
        '
        'xscMain
        '
        Me.xscMain.Controls.Add(Me.pSun)
        Me.xscMain.Controls.Add(Me.pSat)
        Me.xscMain.Controls.Add(Me.pFri)
        Me.xscMain.Controls.Add(Me.pThu)
        Me.xscMain.Controls.Add(Me.pWed)
        Me.xscMain.Controls.Add(Me.pTue)
        Me.xscMain.Controls.Add(Me.pMon)
        Me.xscMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.xscMain.Location = New System.Drawing.Point(0, 40)
        Me.xscMain.Name = "xscMain"
        Me.xscMain.Size = New System.Drawing.Size(638, 598)
        Me.xscMain.TabIndex = 1
        '
        'pSun
        '
        Me.pSun.Controls.Add(Me.xscSun)
        Me.pSun.Dock = System.Windows.Forms.DockStyle.Top
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
    End Sub

End Class
