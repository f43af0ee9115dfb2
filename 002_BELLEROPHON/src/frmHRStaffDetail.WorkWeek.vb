' Declares a private structure inside frmHRStaffDetail that holds six Date values for each of the
' seven days, plus a week-wide Boolean and one Boolean per day.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmHRStaffDetail
	Inherits DevExpress.XtraEditors.XtraForm
	'Work week times and flags..
	Private Structure WorkWeek
		''' <summary>
		''' A single flag for the whole week, separate from the per-day flags.
		''' </summary>
		Friend bFlex As Boolean
		
		''' <summary>
		''' Each day repeats the same six fields: start, lunch start, lunch finish, finish, flex
		''' start, flex finish. Any field not assigned keeps Date's default, midnight on 1 January
		''' 0001.
		''' </summary>
		Friend MonStart As Date, MonLunchStart As Date, MonLunchFin As Date
		Friend MonFin As Date, MonFlexStart As Date, MonFlexFin As Date
		Friend TueStart As Date, TueLunchStart As Date, TueLunchFin As Date
		Friend TueFin As Date, TueFlexStart As Date, TueFlexFin As Date
		Friend WedStart As Date, WedLunchStart As Date, WedLunchFin As Date
		Friend WedFin As Date, WedFlexStart As Date, WedFlexFin As Date
		Friend ThursStart As Date, ThursLunchStart As Date, ThursLunchFin As Date
		Friend ThursFin As Date, ThursFlexStart As Date, ThursFlexFin As Date
		
		Friend FriStart As Date, FriLunchStart As Date, FriLunchFin As Date
		Friend FriFin As Date, FriFlexStart As Date, FriFlexFin As Date
		Friend SatStart As Date, SatLunchStart As Date, SatLunchFin As Date
		Friend SatFin As Date, SatFlexStart As Date, SatFlexFin As Date
		Friend SunStart As Date, SunLunchStart As Date, SunLunchFin As Date
		Friend SunFin As Date, SunFlexStart As Date, SunFlexFin As Date
		
		''' <summary>
		''' One flag per day, Monday to Sunday, using the same day prefixes as the Date fields.
		''' </summary>
		Friend bMon As Boolean, bTue As Boolean, bWed As Boolean, bThurs As Boolean, bFri As Boolean, bSat As Boolean, bSun As Boolean
	End Structure
End Class
