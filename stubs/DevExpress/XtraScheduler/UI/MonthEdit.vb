' Stand-in for the DevExpress control library: DevExpress.XtraScheduler.UI.MonthEdit, a combo box of
' the months of the year.
Namespace DevExpress.XtraScheduler.UI

    Public Class MonthEdit
        Inherits DevExpress.XtraEditors.ComboBoxEdit

        Public Sub New()
            For m = 1 To 12
                Properties.Items.Add(Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(m))
            Next
        End Sub
    End Class

End Namespace
