Option Explicit On
Option Strict On

Imports System.Math

Imports BradaVan.Connection.ResourcesManager
Imports BradaVan.GlobalTypes.GlobalStrings
Imports BradaVan.General
Imports BradaVan.Hbv.Constants.Brandschutz
Imports BradaVan.Hbv.Constants.NachweisKeys
Imports BradaVan.Hbv.Constants.DatenKeys
Imports BradaVan.Hbv.Constants.Schall
Imports BradaVan.Hbv.Brandschutz

Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

#Region "Windows-geerbte Codepartitur"

#End Region

End Class 'MainForm
