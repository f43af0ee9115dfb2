<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserInteraction
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pTop = New System.Windows.Forms.Panel
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grdMessages = New System.Windows.Forms.DataGridView
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.pTop.SuspendLayout()
        CType(Me.grdMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pTop
        '
        Me.pTop.Controls.Add(Me.lblTitle)
        Me.pTop.Controls.Add(Me.btnRefresh)
        Me.pTop.Controls.Add(Me.btnDelete)
        Me.pTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTop.Name = "pTop"
        Me.pTop.Size = New System.Drawing.Size(800, 34)
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 34)
        Me.btnDelete.Text = "Delete"
        '
        'btnRefresh
        '
        Me.btnRefresh.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 34)
        Me.btnRefresh.Text = "Refresh"
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Text = "Messages from other users"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdMessages
        '
        Me.grdMessages.AllowUserToAddRows = False
        Me.grdMessages.AllowUserToDeleteRows = False
        Me.grdMessages.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdMessages.BackgroundColor = System.Drawing.Color.White
        Me.grdMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMessages.MultiSelect = False
        Me.grdMessages.Name = "grdMessages"
        Me.grdMessages.ReadOnly = True
        Me.grdMessages.RowHeadersVisible = False
        Me.grdMessages.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'txtMessage
        '
        Me.txtMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(800, 120)
        '
        'frmUserInteraction
        '
        Me.Controls.Add(Me.grdMessages)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.pTop)
        Me.Name = "frmUserInteraction"
        Me.Size = New System.Drawing.Size(800, 500)
        Me.pTop.ResumeLayout(False)
        CType(Me.grdMessages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pTop As System.Windows.Forms.Panel
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grdMessages As System.Windows.Forms.DataGridView
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
End Class
