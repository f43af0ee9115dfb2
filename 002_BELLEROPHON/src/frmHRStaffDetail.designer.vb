Partial Class frmHRStaffDetail
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHRStaffDetail))
        Me.gridStaffAttendance = New DevExpress.XtraGrid.GridControl
        Me.gridviewStaffAttendance = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.tabStaffDetail = New DevExpress.XtraTab.XtraTabControl
        Me.tabPageInfo = New DevExpress.XtraTab.XtraTabPage
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.bttnOpenPic = New DevExpress.XtraEditors.SimpleButton
        Me.picStaff = New DevExpress.XtraEditors.PictureEdit
        Me.PanelControl16 = New DevExpress.XtraEditors.PanelControl
        Me.memoNotes = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl
        Me.bttnApplyGeneral = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.txtDOB = New DevExpress.XtraEditors.TextEdit
        Me.txtID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.txtSurname = New DevExpress.XtraEditors.TextEdit
        Me.txtForename = New DevExpress.XtraEditors.TextEdit
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.txtEMail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl
        Me.txtMobilePhone = New DevExpress.XtraEditors.TextEdit
        Me.txtHomePhone = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtPostcode = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress4 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress3 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.txtStartDate = New DevExpress.XtraEditors.TextEdit
        Me.lblStartTitleDate = New DevExpress.XtraEditors.LabelControl
        Me.lblStartTitle = New DevExpress.XtraEditors.LabelControl
        Me.lblRole = New DevExpress.XtraEditors.LabelControl
        Me.txtNINumber = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl
        Me.comboDeptGen = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblBradfordNo = New DevExpress.XtraEditors.LabelControl
        Me.chkCanSell = New DevExpress.XtraEditors.CheckEdit
        Me.lblEndDate = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl
        Me.lblEndTitle = New DevExpress.XtraEditors.LabelControl
        Me.chkEnabled = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddPhone = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemovePhone = New DevExpress.XtraEditors.SimpleButton
        Me.gridEPhone = New DevExpress.XtraGrid.GridControl
        Me.gridviewEPhone = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.txtERelationship = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.txtEPostcode = New DevExpress.XtraEditors.TextEdit
        Me.txtEContact = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtEAddress4 = New DevExpress.XtraEditors.TextEdit
        Me.txtEAddress3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.txtEAddress2 = New DevExpress.XtraEditors.TextEdit
        Me.txtEAddress1 = New DevExpress.XtraEditors.TextEdit
        Me.tabpageJobRole = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabControl2 = New DevExpress.XtraTab.XtraTabControl
        Me.tabPageJobDetail = New DevExpress.XtraTab.XtraTabPage
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.PanelControl15 = New DevExpress.XtraEditors.PanelControl
        Me.bttnSaveJobRole = New DevExpress.XtraEditors.SimpleButton
        Me.pnlSalesOutlets = New DevExpress.XtraEditors.PanelControl
        Me.comboOutlet = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkCodeReq = New DevExpress.XtraEditors.CheckEdit
        Me.bttnOutletRemove = New DevExpress.XtraEditors.SimpleButton
        Me.bttnOutletDefault = New DevExpress.XtraEditors.SimpleButton
        Me.bttnOutletAdd = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl
        Me.gridSalesOutlets = New DevExpress.XtraGrid.GridControl
        Me.gridviewSalesOutlets = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl
        Me.txtOverHours = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl
        Me.chkFlex = New DevExpress.XtraEditors.CheckEdit
        Me.lblTotalEntitle = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.txtLeave = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.radiogroupRate = New DevExpress.XtraEditors.RadioGroup
        Me.txtJobTitle = New DevExpress.XtraEditors.TextEdit
        Me.radiogroupEmpType = New DevExpress.XtraEditors.RadioGroup
        Me.comboDepartment = New DevExpress.XtraEditors.ComboBoxEdit
        Me.radiogroupTime = New DevExpress.XtraEditors.RadioGroup
        Me.comboDivision = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.chkRoleCanSell = New DevExpress.XtraEditors.CheckEdit
        Me.lblRate = New DevExpress.XtraEditors.LabelControl
        Me.comboLine = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtSalary = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.tabPageSchedule = New DevExpress.XtraTab.XtraTabPage
        Me.schedStaffHours = New DevExpress.XtraScheduler.SchedulerControl
        Me.schedStoreStaffHours = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.pnlApplyCancel = New DevExpress.XtraEditors.PanelControl
        Me.bttnSchedSave = New DevExpress.XtraEditors.SimpleButton
        Me.bttnSchedCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pnlFlex = New DevExpress.XtraEditors.PanelControl
        Me.timeFlexStartThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexStartMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexStartTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexStartSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexStartSunday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexStartWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexStartFriday = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl
        Me.timeFlexFinThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexFinMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexFinTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexFinSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexFinSunday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexFinWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFlexFinFriday = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl
        Me.pnlTimes = New DevExpress.XtraEditors.PanelControl
        Me.chkMonday = New DevExpress.XtraEditors.CheckEdit
        Me.timeLunchStartSunday = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.timeLunchStartSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl
        Me.timeLunchStartFriday = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl
        Me.timeLunchStartMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeStartFriday = New DevExpress.XtraEditors.TimeEdit
        Me.timeStartThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchStartThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeLunchFinTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinThursday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinFriday = New DevExpress.XtraEditors.TimeEdit
        Me.chkTuesday = New DevExpress.XtraEditors.CheckEdit
        Me.timeLunchFinSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinMonday = New DevExpress.XtraEditors.TimeEdit
        Me.timeStartMonday = New DevExpress.XtraEditors.TimeEdit
        Me.chkWednesday = New DevExpress.XtraEditors.CheckEdit
        Me.timeLunchFinSunday = New DevExpress.XtraEditors.TimeEdit
        Me.timeStartWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.chkThursday = New DevExpress.XtraEditors.CheckEdit
        Me.timeLunchFinWednesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.timeStartTuesday = New DevExpress.XtraEditors.TimeEdit
        Me.chkFriday = New DevExpress.XtraEditors.CheckEdit
        Me.timeLunchFinFriday = New DevExpress.XtraEditors.TimeEdit
        Me.timeStartSunday = New DevExpress.XtraEditors.TimeEdit
        Me.timeFinSunday = New DevExpress.XtraEditors.TimeEdit
        Me.chkSaturday = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.timeFinSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.timeStartSaturday = New DevExpress.XtraEditors.TimeEdit
        Me.chkSunday = New DevExpress.XtraEditors.CheckEdit
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl
        Me.pnlSchedStaffWeeks = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl18 = New DevExpress.XtraEditors.PanelControl
        Me.lblCurrWeek = New DevExpress.XtraEditors.LabelControl
        Me.pnlPattern = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl
        Me.dateWeek = New DevExpress.XtraEditors.DateEdit
        Me.bttnRemoveWeek = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl17 = New DevExpress.XtraEditors.PanelControl
        Me.bttnAddWeek = New DevExpress.XtraEditors.SimpleButton
        Me.pnlSchedTemplate = New DevExpress.XtraEditors.PanelControl
        Me.PanelControl19 = New DevExpress.XtraEditors.PanelControl
        Me.bttnApplyTemplate = New DevExpress.XtraEditors.SimpleButton
        Me.comboTemplates = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl
        Me.lblReqHours = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl
        Me.comboWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl
        Me.bttnHourView = New DevExpress.XtraEditors.SimpleButton
        Me.tabpageTrainingAndDevelopment = New DevExpress.XtraTab.XtraTabPage
        Me.tabTandD = New DevExpress.XtraTab.XtraTabControl
        Me.tabpageQual = New DevExpress.XtraTab.XtraTabPage
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.scrollQual = New DevExpress.XtraEditors.XtraScrollableControl
        Me.split2 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl25 = New DevExpress.XtraEditors.PanelControl
        Me.gridEducation = New DevExpress.XtraGrid.GridControl
        Me.gridviewEducation = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl22 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl70 = New DevExpress.XtraEditors.LabelControl
        Me.pnlEd = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditEd = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveEd = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl62 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl
        Me.dateeditAttainedEd = New DevExpress.XtraEditors.DateEdit
        Me.txtLevelEd = New DevExpress.XtraEditors.TextEdit
        Me.txtSubjectEd = New DevExpress.XtraEditors.TextEdit
        Me.bttnNewEd = New DevExpress.XtraEditors.SimpleButton
        Me.comboLocationEd = New DevExpress.XtraEditors.ComboBoxEdit
        Me.split3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl26 = New DevExpress.XtraEditors.PanelControl
        Me.gridProfessional = New DevExpress.XtraGrid.GridControl
        Me.gridviewProfessional = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl23 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl
        Me.pnlPro = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditPro = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemovePro = New DevExpress.XtraEditors.SimpleButton
        Me.bttnNewPro = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl65 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl66 = New DevExpress.XtraEditors.LabelControl
        Me.dateeditAttainedPro = New DevExpress.XtraEditors.DateEdit
        Me.txtLevelPro = New DevExpress.XtraEditors.TextEdit
        Me.txtSubjectPro = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl27 = New DevExpress.XtraEditors.PanelControl
        Me.gridVocational = New DevExpress.XtraGrid.GridControl
        Me.gridviewVocational = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl24 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl72 = New DevExpress.XtraEditors.LabelControl
        Me.pnlVoc = New DevExpress.XtraEditors.PanelControl
        Me.bttnEditVoc = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveVoc = New DevExpress.XtraEditors.SimpleButton
        Me.bttnNewVoc = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl
        Me.dateeditAttainedVoc = New DevExpress.XtraEditors.DateEdit
        Me.txtLevelVoc = New DevExpress.XtraEditors.TextEdit
        Me.txtSubjectVoc = New DevExpress.XtraEditors.TextEdit
        Me.tabpageTraining = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl6 = New DevExpress.XtraEditors.SplitContainerControl
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.pnlCourses = New DevExpress.XtraEditors.PanelControl
        Me.lblCourseTitle = New DevExpress.XtraEditors.LabelControl
        Me.gridCourses = New DevExpress.XtraGrid.GridControl
        Me.gridviewCourses = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.bttnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.pnl3rdParty = New DevExpress.XtraEditors.PanelControl
        Me.chk3rdPayed = New DevExpress.XtraEditors.CheckEdit
        Me.radio3rdDay = New DevExpress.XtraEditors.RadioGroup
        Me.txt3rdName = New DevExpress.XtraEditors.TextEdit
        Me.bttnSave3rdParty = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl
        Me.time3rdEnd = New DevExpress.XtraEditors.TimeEdit
        Me.date3rdEnd = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl
        Me.time3rdStart = New DevExpress.XtraEditors.TimeEdit
        Me.date3rdStart = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl
        Me.pnlPlans = New DevExpress.XtraEditors.PanelControl
        Me.gridPlans = New DevExpress.XtraGrid.GridControl
        Me.gridviewPlans = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.pnlBttnView = New DevExpress.XtraEditors.PanelControl
        Me.bttnView = New DevExpress.XtraEditors.SimpleButton
        Me.bttnTypeChange = New DevExpress.XtraEditors.SimpleButton
        Me.gridTraining = New DevExpress.XtraGrid.GridControl
        Me.gridviewTraining = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl
        Me.bttnUpdateLevel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnRemoveCourse = New DevExpress.XtraEditors.SimpleButton
        Me.comboCurrLvl = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.tabpageSicknessAndHolidays = New DevExpress.XtraTab.XtraTabPage
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl
        Me.scrollEdit = New DevExpress.XtraEditors.XtraScrollableControl
        Me.radioDay = New DevExpress.XtraEditors.RadioGroup
        Me.chkPayed = New DevExpress.XtraEditors.CheckEdit
        Me.bttnEditCancel = New DevExpress.XtraEditors.SimpleButton
        Me.bttnEditSave = New DevExpress.XtraEditors.SimpleButton
        Me.chkDoctorsNote = New DevExpress.XtraEditors.CheckEdit
        Me.txtEditNotes = New DevExpress.XtraEditors.TextEdit
        Me.comboDateStart = New DevExpress.XtraEditors.DateEdit
        Me.comboDateEnd = New DevExpress.XtraEditors.DateEdit
        Me.comboType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.scrollView = New DevExpress.XtraEditors.XtraScrollableControl
        Me.lblEntitleLeft = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.bttnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.lblTotMatPat = New DevExpress.XtraEditors.LabelControl
        Me.lblTotIll = New DevExpress.XtraEditors.LabelControl
        Me.lblTotTrain = New DevExpress.XtraEditors.LabelControl
        Me.lblTotUnauth = New DevExpress.XtraEditors.LabelControl
        Me.lblTotHol = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.bttnViewUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.bttnViewAdd = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.tabpageClockIn = New DevExpress.XtraTab.XtraTabPage
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.SplitContainerControl7 = New DevExpress.XtraEditors.SplitContainerControl
        Me.gridPrint = New DevExpress.XtraGrid.GridControl
        Me.gridviewPrint = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.bttnBarcode = New DevExpress.XtraEditors.SimpleButton
        Me.bttnCancelPrint = New DevExpress.XtraEditors.SimpleButton
        Me.bttnInsert = New DevExpress.XtraEditors.SimpleButton
        Me.ImageCollection2 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.picPrint = New DevExpress.XtraEditors.PictureEdit
        Me.schedStoreStaffAttendance = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        Me.myReader = New AxGrFingerXLib.AxGrFingerXCtrl
        Me.ImageCollection3 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.schedStoreAttend = New DevExpress.XtraScheduler.SchedulerStorage(Me.components)
        CType(Me.gridStaffAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewStaffAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabStaffDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStaffDetail.SuspendLayout()
        Me.tabPageInfo.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.picStaff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl16.SuspendLayout()
        CType(Me.memoNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtDOB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSurname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtForename.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtEMail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMobilePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHomePhone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNINumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDeptGen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCanSell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.gridEPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewEPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtERelationship.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEPostcode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEAddress4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEAddress3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageJobRole.SuspendLayout()
        CType(Me.XtraTabControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl2.SuspendLayout()
        Me.tabPageJobDetail.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.PanelControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl15.SuspendLayout()
        CType(Me.pnlSalesOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSalesOutlets.SuspendLayout()
        CType(Me.comboOutlet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCodeReq.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridSalesOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewSalesOutlets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl14.SuspendLayout()
        CType(Me.txtOverHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFlex.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeave.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radiogroupRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radiogroupEmpType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radiogroupTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDivision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRoleCanSell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageSchedule.SuspendLayout()
        CType(Me.schedStaffHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedStoreStaffHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlApplyCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlApplyCancel.SuspendLayout()
        CType(Me.pnlFlex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFlex.SuspendLayout()
        CType(Me.timeFlexStartThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexStartMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexStartTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexStartSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexStartSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexStartWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexStartFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexFinThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexFinMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexFinTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexFinSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexFinSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexFinWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFlexFinFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTimes.SuspendLayout()
        CType(Me.chkMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStartFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStartThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchStartThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStartMonday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStartWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkThursday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinWednesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStartTuesday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeLunchFinFriday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStartSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFinSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeStartSaturday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSunday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        CType(Me.pnlSchedStaffWeeks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSchedStaffWeeks.SuspendLayout()
        CType(Me.PanelControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl18.SuspendLayout()
        CType(Me.pnlPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPattern.SuspendLayout()
        CType(Me.dateWeek.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl17.SuspendLayout()
        CType(Me.pnlSchedTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSchedTemplate.SuspendLayout()
        CType(Me.PanelControl19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl19.SuspendLayout()
        CType(Me.comboTemplates.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.comboWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        Me.tabpageTrainingAndDevelopment.SuspendLayout()
        CType(Me.tabTandD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTandD.SuspendLayout()
        Me.tabpageQual.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        Me.scrollQual.SuspendLayout()
        CType(Me.split2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.split2.SuspendLayout()
        CType(Me.PanelControl25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl25.SuspendLayout()
        CType(Me.gridEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewEducation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl22.SuspendLayout()
        CType(Me.pnlEd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEd.SuspendLayout()
        CType(Me.dateeditAttainedEd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditAttainedEd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevelEd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubjectEd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboLocationEd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.split3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.split3.SuspendLayout()
        CType(Me.PanelControl26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl26.SuspendLayout()
        CType(Me.gridProfessional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewProfessional, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl23.SuspendLayout()
        CType(Me.pnlPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPro.SuspendLayout()
        CType(Me.dateeditAttainedPro.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditAttainedPro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevelPro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubjectPro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl27.SuspendLayout()
        CType(Me.gridVocational, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewVocational, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl24.SuspendLayout()
        CType(Me.pnlVoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVoc.SuspendLayout()
        CType(Me.dateeditAttainedVoc.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dateeditAttainedVoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLevelVoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubjectVoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpageTraining.SuspendLayout()
        CType(Me.SplitContainerControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl6.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.pnlCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCourses.SuspendLayout()
        CType(Me.gridCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewCourses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnl3rdParty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl3rdParty.SuspendLayout()
        CType(Me.chk3rdPayed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radio3rdDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt3rdName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.time3rdEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date3rdEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date3rdEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.time3rdStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date3rdStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.date3rdStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPlans.SuspendLayout()
        CType(Me.gridPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.pnlBttnView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBttnView.SuspendLayout()
        CType(Me.gridTraining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewTraining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        CType(Me.comboCurrLvl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        Me.tabpageSicknessAndHolidays.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        Me.scrollEdit.SuspendLayout()
        CType(Me.radioDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDoctorsNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEditNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDateStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDateStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDateEnd.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboDateEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.comboType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scrollView.SuspendLayout()
        Me.tabpageClockIn.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.SplitContainerControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl7.SuspendLayout()
        CType(Me.gridPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridviewPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedStoreStaffAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.myReader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.schedStoreAttend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridStaffAttendance
        '
        Me.gridStaffAttendance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridStaffAttendance.EmbeddedNavigator.Name = ""
        Me.gridStaffAttendance.Location = New System.Drawing.Point(0, 0)
        Me.gridStaffAttendance.MainView = Me.gridviewStaffAttendance
        Me.gridStaffAttendance.Name = "gridStaffAttendance"
        Me.gridStaffAttendance.Size = New System.Drawing.Size(900, 469)
        Me.gridStaffAttendance.TabIndex = 1
        Me.gridStaffAttendance.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridviewStaffAttendance})
        '
        'gridviewStaffAttendance
        '
        Me.gridviewStaffAttendance.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gridviewStaffAttendance.GridControl = Me.gridStaffAttendance
        Me.gridviewStaffAttendance.Name = "gridviewStaffAttendance"
        Me.gridviewStaffAttendance.OptionsBehavior.Editable = False
        Me.gridviewStaffAttendance.OptionsCustomization.AllowGroup = False
        Me.gridviewStaffAttendance.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gridviewStaffAttendance.OptionsView.ShowGroupPanel = False
        Me.gridviewStaffAttendance.OptionsView.ShowIndicator = False
        '
        'tabStaffDetail
        '
        Me.tabStaffDetail.AppearancePage.Header.BackColor = System.Drawing.Color.White
        Me.tabStaffDetail.AppearancePage.Header.Options.UseBackColor = True
        Me.tabStaffDetail.AppearancePage.Header.Options.UseBorderColor = True
        Me.tabStaffDetail.AppearancePage.HeaderDisabled.BackColor = System.Drawing.Color.White
        Me.tabStaffDetail.AppearancePage.HeaderDisabled.BackColor2 = System.Drawing.Color.White
        Me.tabStaffDetail.AppearancePage.HeaderDisabled.Options.UseBackColor = True
        Me.tabStaffDetail.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabStaffDetail.BorderStylePage = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tabStaffDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabStaffDetail.Location = New System.Drawing.Point(0, 0)
        Me.tabStaffDetail.Name = "tabStaffDetail"
        Me.tabStaffDetail.SelectedTabPage = Me.tabPageInfo
        Me.tabStaffDetail.Size = New System.Drawing.Size(1219, 500)
        Me.tabStaffDetail.TabIndex = 1
        Me.tabStaffDetail.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPageInfo, Me.tabpageJobRole, Me.tabpageTrainingAndDevelopment, Me.tabpageSicknessAndHolidays, Me.tabpageClockIn})
        '
        'tabPageInfo
        '
        Me.tabPageInfo.Appearance.Header.BackColor = System.Drawing.Color.White
        Me.tabPageInfo.Appearance.Header.BackColor2 = System.Drawing.Color.White
        Me.tabPageInfo.Appearance.Header.Options.UseBackColor = True
        Me.tabPageInfo.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.tabPageInfo.Appearance.PageClient.Options.UseBackColor = True
        Me.tabPageInfo.Controls.Add(Me.XtraScrollableControl5)
        Me.tabPageInfo.Name = "tabPageInfo"
        Me.tabPageInfo.Size = New System.Drawing.Size(1210, 469)
        Me.tabPageInfo.Text = "General Info"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl5)
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl16)
        Me.XtraScrollableControl5.Controls.Add(Me.bttnApplyGeneral)
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl2)
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl1)
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl3)
        Me.XtraScrollableControl5.Controls.Add(Me.PanelControl4)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(0, 0)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1210, 469)
        Me.XtraScrollableControl5.TabIndex = 75
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.bttnOpenPic)
        Me.PanelControl5.Controls.Add(Me.picStaff)
        Me.PanelControl5.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(132, 193)
        Me.PanelControl5.TabIndex = 33
        '
        'bttnOpenPic
        '
        Me.bttnOpenPic.Location = New System.Drawing.Point(40, 168)
        Me.bttnOpenPic.Name = "bttnOpenPic"
        Me.bttnOpenPic.Size = New System.Drawing.Size(89, 23)
        Me.bttnOpenPic.TabIndex = 1
        Me.bttnOpenPic.Text = "Change Image"
        '
        'picStaff
        '
        Me.picStaff.Location = New System.Drawing.Point(6, 6)
        Me.picStaff.Name = "picStaff"
        Me.picStaff.Size = New System.Drawing.Size(120, 147)
        Me.picStaff.TabIndex = 0
        '
        'PanelControl16
        '
        Me.PanelControl16.Controls.Add(Me.memoNotes)
        Me.PanelControl16.Controls.Add(Me.LabelControl50)
        Me.PanelControl16.Location = New System.Drawing.Point(628, 295)
        Me.PanelControl16.Name = "PanelControl16"
        Me.PanelControl16.Size = New System.Drawing.Size(192, 136)
        Me.PanelControl16.TabIndex = 74
        '
        'memoNotes
        '
        Me.memoNotes.Location = New System.Drawing.Point(5, 20)
        Me.memoNotes.Name = "memoNotes"
        Me.memoNotes.Size = New System.Drawing.Size(182, 104)
        Me.memoNotes.TabIndex = 35
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl50.Appearance.Options.UseFont = True
        Me.LabelControl50.Location = New System.Drawing.Point(6, 6)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(35, 14)
        Me.LabelControl50.TabIndex = 34
        Me.LabelControl50.Text = "Notes"
        '
        'bttnApplyGeneral
        '
        Me.bttnApplyGeneral.ImageIndex = 1
        Me.bttnApplyGeneral.ImageList = Me.ImageCollection1
        Me.bttnApplyGeneral.Location = New System.Drawing.Point(699, 437)
        Me.bttnApplyGeneral.Name = "bttnApplyGeneral"
        Me.bttnApplyGeneral.Size = New System.Drawing.Size(121, 29)
        Me.bttnApplyGeneral.TabIndex = 73
        Me.bttnApplyGeneral.Text = "Apply Changes"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.txtDOB)
        Me.PanelControl2.Controls.Add(Me.txtID)
        Me.PanelControl2.Controls.Add(Me.LabelControl30)
        Me.PanelControl2.Controls.Add(Me.LabelControl20)
        Me.PanelControl2.Controls.Add(Me.txtSurname)
        Me.PanelControl2.Controls.Add(Me.txtForename)
        Me.PanelControl2.Controls.Add(Me.txtTitle)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Location = New System.Drawing.Point(141, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(679, 50)
        Me.PanelControl2.TabIndex = 30
        '
        'txtDOB
        '
        Me.txtDOB.Location = New System.Drawing.Point(397, 23)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Properties.Mask.EditMask = "d"
        Me.txtDOB.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.txtDOB.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtDOB.Size = New System.Drawing.Size(84, 20)
        Me.txtDOB.TabIndex = 75
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(528, 23)
        Me.txtID.Name = "txtID"
        Me.txtID.Properties.Mask.EditMask = "\p{Lu}\p{Lu}\p{Lu}\d\d\d"
        Me.txtID.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtID.Properties.Mask.ShowPlaceHolders = False
        Me.txtID.Size = New System.Drawing.Size(99, 20)
        Me.txtID.TabIndex = 37
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(529, 7)
        Me.LabelControl30.Name = "LabelControl30"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
End Class
