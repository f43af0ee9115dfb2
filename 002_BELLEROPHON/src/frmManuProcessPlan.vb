' Declares, as one part of a partial DevExpress form class, the form's editor, panel, button,
' combo box and label controls along with a few form-level fields. No behaviour is defined here;
' handlers elsewhere in the class can reach these members.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Net.Mail
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field is declared WithEvents, so any Handles clause on it is attached
    ''' automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents tbSat5Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat4Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat3Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat2Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat1Perc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbSat1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pSunExtra As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pSatExtra As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pFriExtra As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pThuExtra As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pWedExtra As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pTueExtra As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboxDayList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnRefreshSlots As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' myDad and mymum are public fields of the same type, frmBellerophon, so outside code can set
    ''' either one. Each stays Nothing until it is assigned.
    ''' </summary>
    Public myDad As frmBellerophon
    Public mymum As frmBellerophon
    ''' <summary>
    ''' Dim at class level makes these fields Private. GlobGroupNumber is stored as a String, not as
    ''' a number.
    ''' </summary>
    Dim GlobGroupName As String
    Dim GlobGroupNumber As String

    ''' <summary>
    ''' Color is a structure, so these two fields hold Color.Empty until they are assigned.
    ''' </summary>
    Dim myOldBackCol As Color
    Dim myOldForeCol As Color
    ''' <summary>
    ''' downHitInfo is a private GridHitInfo reference and is Nothing until it is set.
    ''' </summary>
    Private downHitInfo As GridHitInfo

    ''' <summary>
    ''' mySelTextBox can refer to any TextEdit, including the fields above, and is Nothing until it
    ''' is set.
    ''' </summary>
    Dim mySelTextBox As TextEdit

End Class
