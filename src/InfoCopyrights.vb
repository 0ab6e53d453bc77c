Public Class InfoCopyrights

    ''' <summary>
    ''' Program name as in the main window's title, and the version with its copyright mark and
    ''' date (MainForm.Version, e.g. "5.1.9 © 2015-10-21").
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.Text = MainForm.Sprache.MenuItem_Info
        Lbl_Programm.Text = MainForm.Sprache.String_Bemessungsprogramm & " " & MainForm.Sprache.Splash_Programmbezeichnung
        Lbl_Version.Text = "Version " & MainForm.Version
    End Sub

End Class
