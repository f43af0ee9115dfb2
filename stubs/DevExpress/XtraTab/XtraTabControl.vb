' Stand-in for the DevExpress control library: DevExpress.XtraTab. The tab control is a panel with a
' strip of page buttons (one per visible page) over the selected page; the pages are panels and
' only the selected one is shown.
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraTab

    <Flags>
    Public Enum TabButtons
        None = 0
        Prev = 1
        [Next] = 2
    End Enum

    Public Enum TabButtonShowMode
        [Default]
        Never
        WhenNeeded
    End Enum

    Public Enum TabHeaderLocation
        ''' <summary>
        ''' Only Top exists in this stub, while the DevExpress enum also offers Bottom, Left and
        ''' Right.
        ''' </summary>
        Top
    End Enum

    ''' <summary>
    ''' This class and the changing arguments below hold only the new page, while in DevExpress both
    ''' also carry PrevPage, the page being left.
    ''' </summary>
    Public Class TabPageChangedEventArgs
        Inherits EventArgs
        Public Sub New(page As XtraTabPage)
            Me.Page = page
        End Sub
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Class TabPageChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(page As XtraTabPage)
            Me.Page = page
        End Sub
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property HeaderActive As New AppearanceObject
        Public ReadOnly Property HeaderDisabled As New AppearanceObject
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Public Class XtraTabControl
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mHeader As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Top}
        Private ReadOnly mButtons As New Dictionary(Of XtraTabPage, ToolStripButton)
        Private mSelected As XtraTabPage, mShowHeader As DefaultBoolean = DefaultBoolean.Default, mInit As Integer

        Public Event SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs)
        Public Event SelectedPageChanging(sender As Object, e As TabPageChangingEventArgs)

        Public Sub New()
            TabPages = New XtraTabPageCollection(Me)
            Controls.Add(mHeader)
            AddHandler mHeader.SizeChanged, Sub() PerformLayout()
            Size = New Size(300, 200)
        End Sub

        Public ReadOnly Property TabPages As XtraTabPageCollection
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' Here only the Header and HeaderActive fonts are read, for the page buttons. The
        ''' PageClient and HeaderDisabled settings have no effect, while in DevExpress they style
        ''' every page's client area and disabled headers.
        ''' </summary>
        Public ReadOnly Property AppearancePage As New PageAppearance
        Public ReadOnly Property LookAndFeel As New LookAndFeel.UserLookAndFeel
        ''' <summary>
        ''' This property and the ones below it down to MultiLine are only stored in this stub. In
        ''' DevExpress they change the borders, the header buttons and when they show, the side the
        ''' headers sit on, and whether headers wrap into several rows.
        ''' </summary>
        Public Property BorderStyle As BorderStyles
        Public Property BorderStylePage As BorderStyles
        Public Property HeaderButtons As TabButtons
        Public Property HeaderButtonsShowMode As TabButtonShowMode
        Public Property HeaderLocation As TabHeaderLocation
        Public Property MultiLine As DefaultBoolean
        Public Property Images As Object

        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return mShowHeader
            End Get
            Set(value As DefaultBoolean)
                mShowHeader = value
                mHeader.Visible = value <> DefaultBoolean.False
                PerformLayout()
            End Set
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return mSelected
            End Get
            Set(value As XtraTabPage)
                If value IsNot mSelected Then SetSelected(value)
            End Set
        End Property

        Private Sub SetSelected(value As XtraTabPage)
            If value IsNot Nothing AndAlso Not (TabPages.Contains(value) AndAlso value.PageVisible) Then Return
            Dim e As New TabPageChangingEventArgs(value)
            If mInit = 0 Then RaiseEvent SelectedPageChanging(Me, e)
            If e.Cancel Then Return
            mSelected = value
            PagesChanged()
            ' (the designer's set-up, between BeginInit and EndInit, raises no change)
            If mInit = 0 Then RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(value))
        End Sub

        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(mSelected)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < TabPages.Count Then SelectedTabPage = TabPages(value)
            End Set
        End Property

        ' Picks another page when the selected one goes or is hidden: the visible page before it,
        ' else the first visible one.
        Friend Sub Reselect(oldIndex As Integer)
            Dim prev = mSelected
            If prev IsNot Nothing AndAlso Not TabPages.Contains(prev) Then mSelected = Nothing
            If mSelected Is Nothing OrElse Not mSelected.PageVisible Then
                Dim visible = TabPages.Where(Function(p) p.PageVisible).ToList()
                Dim pick = If(visible.LastOrDefault(Function(p) TabPages.IndexOf(p) < oldIndex), visible.FirstOrDefault())
                If pick IsNot prev Then SetSelected(pick)
            End If
            PagesChanged()
        End Sub

        Friend Sub PageRemoved(page As XtraTabPage)
            Dim b As ToolStripButton = Nothing
            If mButtons.TryGetValue(page, b) Then mHeader.Items.Remove(b) : mButtons.Remove(page)
        End Sub

        ' Shows the selected page and puts a button in the strip for each visible page.
        Friend Sub PagesChanged()
            mHeader.SuspendLayout()
            mHeader.Items.Clear()
            For Each p In TabPages
                Dim b As ToolStripButton = Nothing
                If Not mButtons.TryGetValue(p, b) Then
                    Dim page = p
                    b = New ToolStripButton With {.DoubleClickEnabled = True}
                    AddHandler b.Click, Sub()
                                            SelectedTabPage = page
                                            OnClick(EventArgs.Empty)
                                        End Sub
                    AddHandler b.DoubleClick, Sub() BeginInvoke(New MethodInvoker(Sub() If Not IsDisposed Then OnDoubleClick(EventArgs.Empty)))
                    mButtons(p) = b
                End If
                b.Text = p.Text.Replace("&", "&&")
                b.ToolTipText = If(String.IsNullOrEmpty(p.Tooltip), p.ToolTipText, p.Tooltip)
                b.Image = ImageAt(p.ImageIndex)
                b.Enabled = p.PageEnabled
                b.Checked = p Is mSelected
                Dim active = If(b.Checked, AppearancePage.HeaderActive, AppearancePage.Header)
                b.Font = If(active.Options.UseFont, active.Font, If(Appearance.Options.UseFont, Appearance.Font, Font))
                If p.PageVisible Then mHeader.Items.Add(b)
                p.Visible = p Is mSelected
            Next
            mHeader.ResumeLayout()
            PerformLayout()
        End Sub

        Private Function ImageAt(index As Integer) As Image
            If index < 0 Then Return Nothing
            Dim c = TryCast(Images, ImageCollection)
            If c IsNot Nothing AndAlso index < c.Images.Count Then Return c.Images(index)
            Dim l = TryCast(Images, ImageList)
            If l IsNot Nothing AndAlso index < l.Images.Count Then Return l.Images(index)
            Return Nothing
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim top = If(mShowHeader <> DefaultBoolean.False, mHeader.Height, 0)
            For Each p In TabPages
                p.SetBounds(0, top, ClientSize.Width, Math.Max(ClientSize.Height - top, 0))
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit -= 1
        End Sub
    End Class

    Public Class XtraTabPageCollection
        Inherits Collection(Of XtraTabPage)
        Private ReadOnly mOwner As XtraTabControl
        Friend Sub New(owner As XtraTabControl)
            mOwner = owner
        End Sub
        Public Sub AddRange(pages As XtraTabPage())
            For Each p In pages
                Add(p)
            Next
        End Sub
        ' Puts a page at another position.
        Public Sub Move(newPosition As Integer, page As XtraTabPage)
            If Not Items.Remove(page) Then Return
            Items.Insert(Math.Min(newPosition, Count), page)
            mOwner.PagesChanged()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            If item.TabControl IsNot Nothing Then item.TabControl.TabPages.Remove(item)
            MyBase.InsertItem(index, item)
            item.TabControl = mOwner
            item.Visible = False
            mOwner.Controls.Add(item)
            mOwner.Reselect(index)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            item.TabControl = Nothing
            mOwner.PageRemoved(item)
            mOwner.Controls.Remove(item)
            mOwner.Reselect(index)
        End Sub
    End Class

    Public Class XtraTabPage
        Inherits Panel

        Private mPageVisible As Boolean = True, mPageEnabled As Boolean = True
        Private mImageIndex As Integer = -1, mToolTipText As String = "", mTooltip As String = ""
        Friend TabControl As XtraTabControl

        Public Sub New()
            AddHandler Appearance.PageClient.Change, Sub()
                                                        If Appearance.PageClient.Options.UseBackColor Then BackColor = Appearance.PageClient.BackColor
                                                    End Sub
        End Sub

        ''' <summary>
        ''' A page's own Header appearances are never read here, and only a PageClient back color
        ''' reaches the page. DevExpress also draws a page's tab with that page's header
        ''' appearances.
        ''' </summary>
        Public ReadOnly Property Appearance As New PageAppearance
        Public Property UseVisualStyleBackColor As Boolean

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value : Changed()
            End Set
        End Property
        Public Property ImageIndex As Integer
            Get
                Return mImageIndex
            End Get
            Set(value As Integer)
                mImageIndex = value : Changed()
            End Set
        End Property
        Public Property ToolTipText As String
            Get
                Return mToolTipText
            End Get
            Set(value As String)
                mToolTipText = value : Changed()
            End Set
        End Property
        Public Property Tooltip As String
            Get
                Return mTooltip
            End Get
            Set(value As String)
                mTooltip = value : Changed()
            End Set
        End Property
        Public Property PageEnabled As Boolean
            Get
                Return mPageEnabled
            End Get
            Set(value As Boolean)
                mPageEnabled = value : Enabled = value : Changed()
            End Set
        End Property
        Public Property PageVisible As Boolean
            Get
                Return mPageVisible
            End Get
            Set(value As Boolean)
                If value = mPageVisible Then Return
                mPageVisible = value
                If TabControl IsNot Nothing Then TabControl.Reselect(TabControl.TabPages.IndexOf(Me))
            End Set
        End Property

        Private Sub Changed()
            If TabControl IsNot Nothing Then TabControl.PagesChanged()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' A page disposed with its tab control goes without changing the selection.
            If disposing AndAlso TabControl IsNot Nothing AndAlso Not TabControl.Disposing Then TabControl.TabPages.Remove(Me)
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
