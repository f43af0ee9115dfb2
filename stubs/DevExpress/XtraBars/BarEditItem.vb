' Stand-in for the DevExpress control library: DevExpress.XtraBars.BarEditItem, an editor on a
' ribbon or toolbar. Each link shows its caption and an editor made from the item's repository
' item (which then raises that repository item's events); all of them show the one EditValue.
Namespace DevExpress.XtraBars

    Public Class BarEditItem
        Inherits BarItem

        Private mValue As Object, mEdit As XtraEditors.Repository.RepositoryItem
        Private mUpdating As Boolean

        Public Event EditValueChanged As EventHandler
        Public Event ShowingEditor(sender As Object, e As ItemCancelEventArgs)

        Public ReadOnly Property Appearance As New Utils.AppearanceObject

        Public Property Edit As XtraEditors.Repository.RepositoryItem
            Get
                Return mEdit
            End Get
            Set(value As XtraEditors.Repository.RepositoryItem)
                mEdit = value
                ' A new kind of editor needs new tool-strip items.
                For Each l In Links.ToArray()
                    If l.View IsNot Nothing AndAlso Not l.View.IsDisposed Then
                        Dim items = l.View.Owner?.Items
                        If items IsNot Nothing Then
                            Dim i = items.IndexOf(l.View)
                            l.View.Dispose()
                            items.Insert(i, l.CreateView(False))
                        End If
                    End If
                Next
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return mValue
            End Get
            Set(value As Object)
                If Object.Equals(value, mValue) Then Return
                mValue = value
                Changed()
                RaiseEvent EditValueChanged(Sender, EventArgs.Empty)
            End Set
        End Property

        Public Sub Refresh()
            Changed()
        End Sub

        Friend Overrides Function CreateView(link As BarItemLink, inMenu As Boolean) As ToolStripItem
            Dim editor = If(mEdit Is Nothing, New XtraEditors.TextEdit, mEdit.CreateEditor())
            Dim label As New Label With {.UseMnemonic = False, .AutoSize = True, .Dock = DockStyle.Left, .TextAlign = ContentAlignment.MiddleLeft}
            Dim panel As New Panel With {.Height = Math.Max(editor.Height, 20)}
            editor.Dock = DockStyle.Left
            panel.Controls.Add(editor)
            panel.Controls.Add(label)
            AddHandler editor.Enter, Sub()
                                         Dim e As New ItemCancelEventArgs
                                         RaiseEvent ShowingEditor(Sender, e)
                                         If e.Cancel Then panel.Parent?.Focus()
                                     End Sub
            AddHandler editor.Click, Sub() OnClick(link)
            AddHandler editor.EditValueChanged, Sub()
                                                    If Not mUpdating Then EditValue = editor.EditValue
                                                End Sub
            ' Mono's host disposes its editor even when finalized, on another thread, which fails
            ' once the display is closed; a view is disposed with its strip or link or not at all.
            Dim host As New ToolStripControlHost(panel) With {.AutoSize = False}
            GC.SuppressFinalize(host)
            Return host
        End Function

        Friend Overrides Sub UpdateView(link As BarItemLink, v As ToolStripItem)
            Dim host = DirectCast(v, ToolStripControlHost)
            Dim label = DirectCast(host.Control.Controls(1), Label), editor = DirectCast(host.Control.Controls(0), XtraEditors.BaseEdit)
            label.Text = If(link.Caption = "", "", link.Caption & " ")
            If Appearance.Options.UseForeColor Then label.ForeColor = Appearance.ForeColor
            editor.Width = If(Width > 0, Width, 100)
            host.Control.MinimumSize = New Size(label.PreferredWidth + editor.Width, host.Control.Height)
            host.Size = host.Control.MinimumSize
            host.Enabled = Enabled
            host.Available = link.Visible AndAlso Visibility <> BarItemVisibility.Never
            mUpdating = True
            Try
                editor.EditValue = mValue
            Finally
                mUpdating = False
            End Try
        End Sub
    End Class

End Namespace
