<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GurtkraftBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblBezeichnung As System.Windows.Forms.Label
    Friend WithEvents PicBxGurtkraft As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicBxGurtkraft = New System.Windows.Forms.PictureBox()
        Me.LblBezeichnung = New System.Windows.Forms.Label()
        CType(Me.PicBxGurtkraft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicBxGurtkraft
        '
        Me.PicBxGurtkraft.BackColor = System.Drawing.SystemColors.Window
        Me.PicBxGurtkraft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBxGurtkraft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBxGurtkraft.Location = New System.Drawing.Point(0, 0)
        Me.PicBxGurtkraft.Name = "PicBxGurtkraft"
        Me.PicBxGurtkraft.Size = New System.Drawing.Size(584, 152)
        Me.PicBxGurtkraft.TabIndex = 0
        Me.PicBxGurtkraft.TabStop = False
        '
        'LblBezeichnung
        '
        Me.LblBezeichnung.AutoSize = True
        Me.LblBezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.LblBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBezeichnung.Location = New System.Drawing.Point(3, 3)
        Me.LblBezeichnung.Name = "LblBezeichnung"
        Me.LblBezeichnung.Size = New System.Drawing.Size(89, 13)
        Me.LblBezeichnung.TabIndex = 1
        Me.LblBezeichnung.Text = "Momentenverlauf"
        Me.LblBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GurtkraftBox
        '
        Me.Controls.Add(Me.LblBezeichnung)
        Me.Controls.Add(Me.PicBxGurtkraft)
        Me.Name = "GurtkraftBox"
        Me.Size = New System.Drawing.Size(584, 152)
        CType(Me.PicBxGurtkraft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
