<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.partlist = New System.Windows.Forms.ListView
        Me.hdrPartition = New System.Windows.Forms.ColumnHeader
        Me.hdrDriveletter = New System.Windows.Forms.ColumnHeader
        Me.hdrOffset = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned1K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned2K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned4K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned8K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned16K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned32K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned64K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned128K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned256K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned512K = New System.Windows.Forms.ColumnHeader
        Me.hdrAligned1MB = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'partlist
        '
        Me.partlist.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.partlist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.hdrPartition, Me.hdrDriveletter, Me.hdrOffset, Me.hdrAligned1K, Me.hdrAligned2K, Me.hdrAligned4K, Me.hdrAligned8K, Me.hdrAligned16K, Me.hdrAligned32K, Me.hdrAligned64K, Me.hdrAligned128K, Me.hdrAligned256K, Me.hdrAligned512K, Me.hdrAligned1MB})
        Me.partlist.FullRowSelect = True
        Me.partlist.GridLines = True
        Me.partlist.Location = New System.Drawing.Point(11, 15)
        Me.partlist.Name = "partlist"
        Me.partlist.OwnerDraw = True
        Me.partlist.ShowGroups = False
        Me.partlist.Size = New System.Drawing.Size(885, 290)
        Me.partlist.TabIndex = 0
        Me.partlist.UseCompatibleStateImageBehavior = False
        Me.partlist.View = System.Windows.Forms.View.Details
        '
        'hdrPartition
        '
        Me.hdrPartition.Text = "Partition"
        '
        'hdrDriveletter
        '
        Me.hdrDriveletter.Text = "Drive letter"
        '
        'hdrOffset
        '
        Me.hdrOffset.Text = "Offset"
        Me.hdrOffset.Width = 100
        '
        'hdrAligned1K
        '
        Me.hdrAligned1K.Text = "1 KB"
        '
        'hdrAligned2K
        '
        Me.hdrAligned2K.Text = "2 KB"
        '
        'hdrAligned4K
        '
        Me.hdrAligned4K.Text = "4 KB"
        '
        'hdrAligned8K
        '
        Me.hdrAligned8K.Text = "8 KB"
        '
        'hdrAligned16K
        '
        Me.hdrAligned16K.Text = "16 KB"
        '
        'hdrAligned32K
        '
        Me.hdrAligned32K.Text = "32 KB"
        '
        'hdrAligned64K
        '
        Me.hdrAligned64K.Text = "64 KB"
        '
        'hdrAligned128K
        '
        Me.hdrAligned128K.Text = "128 KB"
        '
        'hdrAligned256K
        '
        Me.hdrAligned256K.Text = "256 KB"
        '
        'hdrAligned512K
        '
        Me.hdrAligned512K.Text = "512 KB"
        '
        'hdrAligned1MB
        '
        Me.hdrAligned1MB.Text = "1 MB"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(908, 317)
        Me.Controls.Add(Me.partlist)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HDAlignCheck"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents partlist As System.Windows.Forms.ListView
    Friend WithEvents hdrPartition As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrDriveletter As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrOffset As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned4K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned8K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned16K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned32K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned64K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned128K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned256K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned512K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned1K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned2K As System.Windows.Forms.ColumnHeader
    Friend WithEvents hdrAligned1MB As System.Windows.Forms.ColumnHeader

End Class
