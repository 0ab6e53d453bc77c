Public Class Frm_UserMaterials
    ''*
    ''* class for editing user materials
    ''*
    Dim _path As String
    ''' <summary>
    ''' Holds every table read from the XML; saving writes all of them back, not only the grid's.
    ''' </summary>
    Dim _dataset As New DataSet

    ''*
    ''* sprachvariablen
    ''*
    Dim Sprache As Sprachdaten
    Dim EM_LoadingFileFailed As String
    Dim EM_SavingError As String
    Dim String_Speichern_Erfolgreich As String
    Dim Hinweis_EigeneWerkstoffe As String

    ''' <summary>
    ''' Language strings are copied once here, so later changes to Sprachdaten do not reach this
    ''' form.
    ''' </summary>
    Public Sub New(ByVal DatenbankPfad As String, ByVal Caption As String, ByVal ButtonText As String, ByRef Sprachdaten As Sprachdaten)
        Sprache = Sprachdaten
        EM_LoadingFileFailed = Sprache.EM_LoadingFileFailed
        EM_SavingError = Sprache.EM_SavingError
        String_Speichern_Erfolgreich = Sprache.String_Speichern_Erfolgreich
        Hinweis_EigeneWerkstoffe = Sprache.String_Hinweis_EigeneWerkstoffe

        InitializeComponent()
        Me.Text = Caption
        _path = DatenbankPfad
        Try
            _dataset.ReadXml(_path)
        Catch
            MsgBox(EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
            ' An existing file that could not be read must not be overwritten by the save button.
            Button1.Enabled = Not IO.File.Exists(_path)
        End Try
        ' Nothing when the read failed or the file has no such table; the grid then stays empty.
        DataGridView1.DataSource = _dataset.Tables("Benutzerwerkstoffe")
        Button1.Text = ButtonText
    End Sub

    ''*
    ''* hinweis anzeigen
    ''*
    Private Sub Frm_UserMaterials_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs before the form is first shown, so this hint appears ahead of the grid.
        MsgBox(Hinweis_EigeneWerkstoffe)
    End Sub

    ''*
    ''* save button
    ''*
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Die Zeile in Bearbeitung wird übernommen; Zeilen ohne Klasse (etwa die leere neue Zeile,
            ' die Monos Grid mit übernimmt) werden nicht gespeichert
            BindingContext(DataGridView1.DataSource).EndCurrentEdit()
            For Each row As DataRow In _dataset.Tables("Benutzerwerkstoffe").Select("ISNULL(Klasse, '') = ''")
                row.Delete()
            Next
            _dataset.WriteXml(_path)
            MsgBox(String_Speichern_Erfolgreich, MsgBoxStyle.Information)
        Catch
            MsgBox(EM_SavingError, MsgBoxStyle.Exclamation)

        End Try
        Return
    End Sub


End Class
