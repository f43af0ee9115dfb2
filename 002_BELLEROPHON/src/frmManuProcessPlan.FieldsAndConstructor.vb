' Declares the plan form's field state, builds the designer controls in the constructor, and
' releases the designer's component container on disposal before the base form cleans up.
Imports System.Windows.Forms
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraScheduler.UI

Partial Public Class frmManuProcessPlan
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private cnt As Long = 0
    Public bGroups1 As Boolean = False
    Private bErr As Boolean = False
    ''' <summary>
    ''' Starts True, while every other flag starts False.
    ''' </summary>
    Private bLoad As Boolean = True
    Private myMonY As Integer = 0
    Private myTueY As Integer = 0
    Private myWedY As Integer = 0
    Private myThuY As Integer = 0
    Private myFriY As Integer = 0
    Private mySatY As Integer = 0
    Private mySunY As Integer = 0
    Private bNextSlot As Boolean = False
    Private myOldDropText As String = ""

#Region "Event Handlers"
    ''' <summary>
    ''' Created once with the form, so one editor instance exists per form.
    ''' </summary>
    Private myDragTextBox As New TextEdit
    Private bShowSat As Boolean = False
    Private bShowSun As Boolean = False
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing, and managed objects are left alone when
        ' disposing is False.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
