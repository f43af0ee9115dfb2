' Declares two private value types inside the form class: one holding four strings, and one
' holding a priced range record with cost, lead time, supplier key and update date.
Option Strict On
Imports System.Data.SqlClient
Partial Public Class frmStockRecordsBAK
    Inherits System.Windows.Forms.Form

#Region " Structure "
    Private Structure Groove
        Friend groove1 As String

        Friend groove2 As String

        Friend groove3 As String

        Friend groove4 As String

    End Structure
#End Region

#Region " Structure "
    ''' <summary>
    ''' As a Structure, assigning one copies all its fields, so changing a copy leaves the original
    ''' unchanged.
    ''' </summary>
    Private Structure MyRangesStruct
        Public SYSID As Long
        Public RANGENAME As String
        Public PRICE As Double
        Public COST As Double
        Public LEADTIME As Integer
        Public RangeID As Long
        Public SUPPID As Long
        Public UpDateDate As Date
    End Structure
#End Region

End Class
