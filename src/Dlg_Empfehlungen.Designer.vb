<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg_Empfehlungen
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView_Empfehlungen = New System.Windows.Forms.DataGridView()
        Me.Btn_OK = New System.Windows.Forms.Button()
        CType(Me.DataGridView_Empfehlungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView_Empfehlungen
        '
        Me.DataGridView_Empfehlungen.AllowUserToAddRows = False
        Me.DataGridView_Empfehlungen.AllowUserToDeleteRows = False
        Me.DataGridView_Empfehlungen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_Empfehlungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Empfehlungen.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView_Empfehlungen.Name = "DataGridView_Empfehlungen"
        Me.DataGridView_Empfehlungen.ReadOnly = True
        Me.DataGridView_Empfehlungen.RowHeadersVisible = False
        Me.DataGridView_Empfehlungen.Size = New System.Drawing.Size(600, 120)
        Me.DataGridView_Empfehlungen.TabIndex = 0
        '
        'Btn_OK
        '
        Me.Btn_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Btn_OK.Location = New System.Drawing.Point(512, 142)
        Me.Btn_OK.Name = "Btn_OK"
        Me.Btn_OK.Size = New System.Drawing.Size(100, 28)
        Me.Btn_OK.TabIndex = 1
        Me.Btn_OK.Text = "OK"
        Me.Btn_OK.UseVisualStyleBackColor = True
        '
        'Dlg_Empfehlungen
        '
        Me.AcceptButton = Me.Btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Btn_OK
        Me.ClientSize = New System.Drawing.Size(624, 182)
        Me.Controls.Add(Me.Btn_OK)
        Me.Controls.Add(Me.DataGridView_Empfehlungen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg_Empfehlungen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.DataGridView_Empfehlungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView_Empfehlungen As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_OK As System.Windows.Forms.Button
End Class
