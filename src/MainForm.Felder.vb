' Holds the form's shared state: folder paths, the beam model built from a timber beam and a
' concrete slab, printing systems, data sets and the flags the rest of the class reads and sets.
' Field initializers run in declaration order before the constructor body calls
' InitializeComponent, so each field may use the ones declared above it.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container may be Nothing, so it is checked before disposal.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    Private nf As New System.Globalization.CultureInfo("")

    ''' <summary>
    ''' Taken from the process working directory when the form is constructed, and all other paths
    ''' here are built from it.
    ''' </summary>
    Public ExeDir As String = System.Environment.CurrentDirectory
    Public UserData_Dir As String = ExeDir & "\userdata"

    Private _HolzBalken As New BradaVan.Hbv.Holzbalken(Enums.Bemessungsnormen.EC5)
    Private _Platte As New BradaVan.Hbv.Betonplatte()
    ''' <summary>
    ''' Constructed from the two fields above, which must stay declared before this line so they are
    ''' not Nothing here.
    ''' </summary>
    Public HbvTraeger As New BradaVan.Hbv.HbvTraeger(_HolzBalken, _Platte, 6000)

    Public Firmenkopf As New System.Windows.Forms.RichTextBox


    Public ResDir As String = ExeDir & "\ressourcen\"
    ''' <summary>
    ''' The image is read when the form is constructed, so a missing file makes construction throw;
    ''' loading it through a MemoryStream keeps the file itself unlocked.
    ''' </summary>
    Public SFSlogo As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(ResDir & "sfslogo.jpg")))

    Public Pos As String = ""

    Public PrintSystem As New DevExpress.XtraPrinting.PrintingSystem
    Public PlanPlot As New DevExpress.XtraPrinting.PrintingSystem

    Public String_Abspriessung As String = "System unterstützt!"

    Public FlagInitialized As Boolean = False
    Public FlagVerbinderAlreadySet As Boolean = False
    Public FlagBS_made As Boolean = False
    Public Flag_EigengewichtGenerated As Boolean = False
    Public Flag_IterationDone As Boolean = False
    Public Flag_Mehrfeldtraeger As Boolean = False

    Public Flag_StuetzbewehrungGesetzt As Boolean = False
    Public Flag_StuetzbewehrungBerechnet As Boolean = False
    Public Flag_LF_Aktualisierung_unterdruecken As Boolean = False

    Public Flag_ZeigeVerbinderOptiDlg As Boolean = True
    Public Flag_ZeigeBrandschutzHinweisDlg As Boolean = True

    Friend Configs As System.Data.DataSet = New DataSet
    Friend OmegaTabellen As System.Data.DataSet = New DataSet
    Friend TsdMatrix As System.Data.DataSet = New DataSet
    Friend UpDateSet As System.Data.DataSet = New DataSet


    Dim TabControlIndex As Int32 = 0
    Dim Nutzungsklasse As Int32 = 1

    Public PrintElementeGZT As New ArrayList

    Public PrintElementeGGT As New ArrayList

#Region " Error Message "
    Dim EM_ErrorWhileLoadingHolzdatas As String = "Fehler Holzdaten"
    Dim EM_ErrorWhileLoadingLastdatas As String = "Fehler beim laden der Lastdaten"

#End Region


End Class
