Public Class Dlg_Empfehlungen

    ''' <summary>
    ''' Shows the recommended deflection limits of the given table read-only; the OK button
    ''' closes the dialog. The title is the caption of the button that opens it.
    ''' </summary>
    Public Sub New(ByVal Empfehlungen As DataTable)
        InitializeComponent()
        Me.Text = MainForm.Sprache.Btn_EmpfehlungDurchbiegung
        DataGridView_Empfehlungen.DataSource = Empfehlungen
    End Sub

End Class
