<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MomentenBox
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

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicBxMomente = New System.Windows.Forms.PictureBox
        Me.LblBezeichnung = New System.Windows.Forms.Label
        CType(Me.PicBxMomente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicBxMomente
        '
        Me.PicBxMomente.BackColor = System.Drawing.SystemColors.Window
        Me.PicBxMomente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicBxMomente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBxMomente.Location = New System.Drawing.Point(0, 0)
        Me.PicBxMomente.Name = "PicBxMomente"
        Me.PicBxMomente.Size = New System.Drawing.Size(584, 152)
        Me.PicBxMomente.TabIndex = 0
        Me.PicBxMomente.TabStop = False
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
        'MomentenBox
        '
        Me.Controls.Add(Me.LblBezeichnung)
        Me.Controls.Add(Me.PicBxMomente)
        Me.Name = "MomentenBox"
        Me.Size = New System.Drawing.Size(584, 152)
        CType(Me.PicBxMomente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBezeichnung As System.Windows.Forms.Label
    Friend WithEvents PicBxMomente As System.Windows.Forms.PictureBox

End Class
