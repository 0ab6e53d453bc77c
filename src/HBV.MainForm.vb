Option Explicit On
Option Strict On

Imports System.Math

Imports BradaVan.Hbv.Brandschutz

Partial Public Class MainForm

    Inherits System.Windows.Forms.Form

#Region "Windows-geerbte Codepartitur"

#End Region

End Class 'MainForm
