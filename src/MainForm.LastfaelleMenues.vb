' Turns the rows of the load grid into the load cases of HbvTraeger, and handles the main menu
' commands of MainForm. AktualisiereLastfaelle sets shrinkage and primary keys on the coefficient
' tables, clears HbvTraeger.Lastfaelle and refills it row by row, so each call replaces the whole
' list. The "New" command and the four norm commands share one pattern: write the norm text and
' the current language into the Defaultdaten table and save config.xml in UserData_Dir, hide this
' form, show a new MainForm modally with the chosen Norm, and only after that dialog returns,
' dispose this instance. The remaining handlers open the user material dialog, the info dialog and
' PDF documents below UserData_Dir, and export the connector cross section as DXF.
Imports System.Globalization.CultureInfo

Imports DevExpress.XtraPrinting
Imports System.Xml
Imports System.IO


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    'Common Variables


    ''' <summary>
    ''' Rebuilds HbvTraeger.Lastfaelle from the load grid, one load case per row whose type cell
    ''' matches a known load type. Column layout: 1 type, 2 magnitude, 3 distance (point load) or
    ''' block length, 4 block distance, 5 duration class, 6 category, 7 to 9 into psi0 to psi2, 10
    ''' free text. Both norm branches below read the same cells, so a column change must
    ''' be made in both.
    ''' </summary>
    Private Sub AktualisiereLastfaelle()

        ' When the flag is set, the method returns before the Clear below, so
        ' HbvTraeger.Lastfaelle keeps its previous contents unchanged.
        If Flag_LF_Aktualisierung_unterdruecken Then Exit Sub

        Dim psi0 As Single      'Kombinationsbeiwert psi0
        Dim psi1 As Single      'Kombinationsbeiwert psi1

        'Variablen für Lastfall-Konstruktor, die für diesen jedoch noch nicht relevant sind (muessen von allen Types gefüllt werden)
        Dim lastMontage As Boolean
        ' Both values are handed to every constructor, so each load type must set them before its
        ' object is built.
        Dim lastKled As Enums.KLED
        Dim Lastkat As Integer          'Lastkategorie

        'Typabhängige Variablen
        Dim ein_Lastfall As Lastfall        'Ein Lastfall, dessen Wert zu einer Last der entsprechenden Art wird.
        ' Stays unscaled for uniform and block loads, while P, ab and bl below are multiplied by
        ' 1000.
        Dim lastBetrag As Single        'Betrag der Strecken- oder Blocklast
        Dim P As Single                 'Einzellast 
        ' Filled through CInt, which rounds to the nearest whole number with halves going to the
        ' even neighbour, so fractions below the scaled unit are lost.
        Dim ab As Integer               'Abstand
        Dim bl As Integer               'Blocklänge

        'Zählvariable
        Dim ct_Lastfall As Integer

        Dim psi2 As Single      'Kombinationsbeiwert psi2
        Dim lastHerkunft As String

        'Leute, drei Jahre und permanente fixes später, immer noch nicht genug. Falls man die Werte
        'Einzelweise berechnet, werden die numerischen Ergebnisse variieren (Ein bischen, nicht um viel).
        'Also muss das so sein, dass on first encounter der Wert auch in die Primary key Spalte geht
        Dim dt1 As DataTable
        ' Each coefficient table gets the column named by the current language as its primary key,
        ' so rows can be looked up by their displayed label; setting a key fails if that column
        ' holds duplicate or null values.
        For Each dt1 In Lastbeiwerte.Tables
            ' A fresh one-element array per table, because each DataTable needs its own key array.
            Dim ColumnArrayPrimaryKey(0) As DataColumn
            ColumnArrayPrimaryKey(0) = dt1.Columns(Sprache.Sprache)
            dt1.PrimaryKey = ColumnArrayPrimaryKey
        Next

        ' The text is divided by 1000, so "-0.5" gives -0.0005, the same value as the fallback
        ' used for non-numeric input.
        If IsNumeric(Tbx_Belastung_Endschwindmass.Text) Then
            HbvTraeger.BetonPlatte.Schwindmass = CDbl(Tbx_Belastung_Endschwindmass.Text) / 1000
        Else
            HbvTraeger.BetonPlatte.Schwindmass = -0.0005
        End If

        'Lastfäöle Löschen, um komplettupdate sicherzustellen
        HbvTraeger.Lastfaelle.Clear()

        ' SIA_265 gets its own branch; every other norm, including DIN, EC5 and NTC, takes Case
        ' Else. Both branches build the same objects, only the order of a few cell reads differs.
        Select Case HbvTraeger.Bemessungsnorm

            Case Enums.Bemessungsnormen.SIA_265

                ' A row whose type cell matches none of the three load labels adds nothing, but
                ' its index is still counted, so numbering follows grid rows and can have gaps:
                ' valid rows 0 and 2 give load cases 1 and 3.
                For Zeile = 0 To DataGridView_Belastung.Rows.Count - 1  'Alle Zeilen prüfen, bis keiine Zeilen mehr (prüfung läuft nicht wie erwartet)

                    ' The type cell is compared against the localized labels in Sprache, so grid
                    ' text written in another language matches no case.
                    Select Case CStr(DataGridView_Belastung.Rows(Zeile).Cells(1).Value)

                        Case Sprache.String_Gleichlast      'Lastart Gleichlast
                            lastBetrag = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(2).Value)

                            ' Only a uniform load in row 0 gets lastMontage True; point and block
                            ' loads set it False even in row 0.
                            If Zeile = 0 Then ' Falls es der erste Lastfall ist, muss dieser "constant" sein.
                                lastMontage = True
                            Else
                                lastMontage = False
                            End If

                            'Eurocode und SIA fall, da hier die Zahlen zur Kategorie führen, also Datin immer leider erst ff typabhängiger Kastung. 

                            lastKled = Parsing.CastKled(CType(DataGridView_Belastung.Rows(Zeile).Cells(5).Value, String), Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz, Sprache.String_VeraenderlicheLast)
                            Try
                                ' The category is the first two characters of the cell, e.g. "12
                                ' ..." gives 12; text shorter than two characters or non-numeric
                                ' leading characters throws and the catch sets 0.
                                Lastkat = CInt(Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(6).Value).Substring(0, 2))
                            Catch
                                Lastkat = 0
                            End Try

                            lastHerkunft = Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(10).Value)

                            ' The load case number is the one-based grid row, e.g. row index 4
                            ' gives number 5.
                            ct_Lastfall = Zeile + 1
                            psi0 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(7).Value)
                            psi1 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(8).Value)
                            psi2 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(9).Value)


                            ' Span and beam axis distance of HbvTraeger are passed in alongside
                            ' the row values, so they must be set before this method runs.
                            ein_Lastfall = New Gleichlast(ct_Lastfall,
                                                                              lastBetrag,
                                                                              lastMontage,
                                                                              lastKled, Lastkat,
                                                                              psi0, psi1, psi2, lastHerkunft, HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                            ' This overrides the category passed to the constructor. A null cell
                            ' gives 0. Otherwise the category read above, with its fallback to 0,
                            ' is used.
                            If DataGridView_Belastung.Rows(Zeile).Cells(6).Value Is Nothing Then
                                ' A null category cell gives 0 even if the parse above yielded a
                                ' value; a non-null cell reuses Lastkat.
                                ein_Lastfall.Lastkategorie = 0
                            Else
                                ein_Lastfall.Lastkategorie = Lastkat
                            End If

                            ' Load cases are appended in grid row order, so list position matches
                            ' row order for the accepted rows.
                            HbvTraeger.Lastfaelle.Add(ein_Lastfall)

                        Case Sprache.String_Einzellast      'Lastart Einzellast
                            ' The magnitude is scaled by 1000, e.g. a cell value of 1.5 gives P =
                            ' 1500.
                            P = 1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(2).Value)
                            ' Column 3 holds the position of the point load, scaled by 1000 and
                            ' rounded to Integer, e.g. 2.5 gives 2500.
                            ab = CInt(1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(3).Value))

                            ' Point loads are never marked as lastMontage, whatever their row.
                            lastMontage = False

                            lastKled = Parsing.CastKled(CType(DataGridView_Belastung.Rows(Zeile).Cells(5).Value, String), Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz, Sprache.String_VeraenderlicheLast)
                            Try
                                ' Same two-character category parse as for uniform loads, with 0
                                ' on any exception.
                                Lastkat = CInt(Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(6).Value).Substring(0, 2))
                            Catch
                                Lastkat = 0
                            End Try

                            lastHerkunft = Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(10).Value)

                            ct_Lastfall = Zeile + 1

                            psi0 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(7).Value)
                            psi1 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(8).Value)
                            psi2 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(9).Value)


                            ' Unlike Gleichlast, Einzellast receives the scaled position ab as
                            ' well as the scaled magnitude P.
                            ein_Lastfall = New Einzellast(ct_Lastfall,
                                                                          P, ab,
                                                                          lastMontage,
                                                                          lastKled, Lastkat,
                                                                          psi0, psi1, psi2, lastHerkunft, HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                            If DataGridView_Belastung.Rows(Zeile).Cells(6).Value Is Nothing Then
                                ein_Lastfall.Lastkategorie = 0
                            Else
                                ein_Lastfall.Lastkategorie = Lastkat
                            End If

                            HbvTraeger.Lastfaelle.Add(ein_Lastfall)


                        Case Sprache.String_Blocklast              'Lastart Blocklast
                            lastBetrag = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(2).Value)
                            ' For block loads column 3 is the block length and column 4 the
                            ' distance, both scaled by 1000 and rounded, e.g. 0.8 and 1.2 give bl
                            ' = 800 and ab = 1200.
                            bl = CInt(1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(3).Value))
                            ab = CInt(1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(4).Value))

                            ' Block loads are never marked as lastMontage.
                            lastMontage = False

                            lastKled = Parsing.CastKled(CType(DataGridView_Belastung.Rows(Zeile).Cells(5).Value, String), Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz, Sprache.String_VeraenderlicheLast)
                            Try
                                Lastkat = CInt(Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(6).Value).Substring(0, 2))
                            Catch
                                Lastkat = 0
                            End Try

                            lastHerkunft = Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(10).Value)

                            ct_Lastfall = Zeile + 1

                            psi0 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(7).Value)
                            psi1 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(8).Value)
                            psi2 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(9).Value)


                            ' Argument order is number, magnitude, length, distance; swapping bl
                            ' and ab would compile silently since both are Integer.
                            ein_Lastfall = New Blocklast(ct_Lastfall, lastBetrag, bl, ab,
                                                                        lastMontage, lastKled, Lastkat,
                                                                        psi0, psi1, psi2, lastHerkunft,
                                                                        HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                            If DataGridView_Belastung.Rows(Zeile).Cells(6).Value Is Nothing Then
                                ein_Lastfall.Lastkategorie = 0
                            Else
                                ein_Lastfall.Lastkategorie = Lastkat
                            End If

                            HbvTraeger.Lastfaelle.Add(ein_Lastfall)

                    End Select

                Next

            ' Identical cell layout to the SIA branch, so a change to one load type usually has to
            ' be repeated here.
            Case Else

                For Zeile = 0 To DataGridView_Belastung.Rows.Count - 1  'Alle Zeilen prüfen, bis keiine Zeilen mehr (prüfung läuft nicht wie erwartet)

                    Select Case CStr(DataGridView_Belastung.Rows(Zeile).Cells(1).Value)

                        Case Sprache.String_Gleichlast      'Lastart Gleichlast
                            lastBetrag = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(2).Value)

                            ' As in the SIA branch, only a uniform load in the first row is marked
                            ' as lastMontage.
                            If Zeile = 0 Then ' Falls es der erste Lastfall ist, muss dieser "constant" sein.
                                lastMontage = True
                            Else
                                lastMontage = False
                            End If

                            'Eurocode und SIA fall, da hier die Zahlen zur Kategorie führen, also Datin immer leider erst ff typabhängiger Kastung. 

                            lastKled = Parsing.CastKled(CType(DataGridView_Belastung.Rows(Zeile).Cells(5).Value, String), Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz, Sprache.String_VeraenderlicheLast)
                            Try
                                ' A missing, short or non-numeric category text falls back to 0
                                ' through the catch.
                                Lastkat = CInt(Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(6).Value).Substring(0, 2))
                            Catch
                                Lastkat = 0
                            End Try

                            ct_Lastfall = Zeile + 1
                            psi0 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(7).Value)
                            psi1 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(8).Value)
                            psi2 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(9).Value)
                            ' Here lastHerkunft is read after the psi values; the order has no
                            ' effect on the result.
                            lastHerkunft = Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(10).Value)


                            ein_Lastfall = New Gleichlast(ct_Lastfall,
                                                                              lastBetrag,
                                                                              lastMontage,
                                                                              lastKled, Lastkat,
                                                                              psi0, psi1, psi2, lastHerkunft, HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                            If DataGridView_Belastung.Rows(Zeile).Cells(6).Value Is Nothing Then
                                ein_Lastfall.Lastkategorie = 0
                            Else
                                ein_Lastfall.Lastkategorie = Lastkat
                            End If

                            HbvTraeger.Lastfaelle.Add(ein_Lastfall)

                        Case Sprache.String_Einzellast      'Lastart Einzellast
                            ' Point load magnitude scaled by 1000, matching the SIA branch.
                            P = 1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(2).Value)
                            ab = CInt(1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(3).Value))

                            lastMontage = False

                            lastKled = Parsing.CastKled(CType(DataGridView_Belastung.Rows(Zeile).Cells(5).Value, String), Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz, Sprache.String_VeraenderlicheLast)
                            Try
                                Lastkat = CInt(Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(6).Value).Substring(0, 2))
                            Catch
                                Lastkat = 0
                            End Try

                            lastHerkunft = Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(10).Value)

                            ct_Lastfall = Zeile + 1

                            psi0 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(7).Value)
                            psi1 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(8).Value)
                            psi2 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(9).Value)

                            ein_Lastfall = New Einzellast(ct_Lastfall,
                                                                          P, ab,
                                                                          lastMontage,
                                                                          lastKled, Lastkat,
                                                                          psi0, psi1, psi2, lastHerkunft, HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                            ' A null category cell overrides the parsed category with 0.
                            If DataGridView_Belastung.Rows(Zeile).Cells(6).Value Is Nothing Then
                                ein_Lastfall.Lastkategorie = 0
                            Else
                                ein_Lastfall.Lastkategorie = Lastkat
                            End If

                            HbvTraeger.Lastfaelle.Add(ein_Lastfall)


                        Case Sprache.String_Blocklast              'Lastart Blocklast
                            lastBetrag = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(2).Value)
                            ' Column 3 block length and column 4 distance, each scaled by 1000.
                            bl = CInt(1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(3).Value))
                            ab = CInt(1000 * Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(4).Value))

                            lastMontage = False

                            lastKled = Parsing.CastKled(CType(DataGridView_Belastung.Rows(Zeile).Cells(5).Value, String), Sprache.String_staendig, Sprache.String_lang, Sprache.String_mittel, Sprache.String_kurz, Sprache.String_sehr_kurz, Sprache.String_VeraenderlicheLast)
                            Try
                                Lastkat = CInt(Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(6).Value).Substring(0, 2))
                            Catch
                                Lastkat = 0
                            End Try

                            lastHerkunft = Parsing.ParseStr(DataGridView_Belastung.Rows(Zeile).Cells(10).Value)

                            ct_Lastfall = Zeile + 1

                            psi0 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(7).Value)
                            psi1 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(8).Value)
                            psi2 = Parsing.ParseSng(DataGridView_Belastung.Rows(Zeile).Cells(9).Value)

                            ein_Lastfall = New Blocklast(ct_Lastfall, lastBetrag, bl, ab,
                                                                        lastMontage, lastKled, Lastkat,
                                                                        psi0, psi1, psi2, lastHerkunft,
                                                                        HbvTraeger.Stuetzweite, HbvTraeger.BalkenAchsAbstand)

                            If DataGridView_Belastung.Rows(Zeile).Cells(6).Value Is Nothing Then
                                ein_Lastfall.Lastkategorie = 0
                            Else
                                ein_Lastfall.Lastkategorie = Lastkat
                            End If

                            ' Block loads join the same list as the other types, in grid row
                            ' order.
                            HbvTraeger.Lastfaelle.Add(ein_Lastfall)

                    End Select

                Next

        End Select


    End Sub

    'MENÜPUNTE EREIGNIS BEHANDLUNG
    Private Sub MenuItem_new_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles MenuItem_new.Click
        ' Holds the replacement form; it is shown modally, so this handler does not finish until
        ' the new form is closed.
        Dim frmNew As MainForm
        If MsgBox(Sprache.Dlg_Neustart, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then

            'Norm speichern
            Select Case Norm
                ' The DIN1052_2004 value is saved as the text "DIN 1052:2008"; Case Else saves the
                ' SIA text for every norm not named here.
                Case Enums.Bemessungsnormen.DIN1052_2004
                    Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "DIN 1052:2008"
                Case Enums.Bemessungsnormen.EC5
                    Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "Eurocode 5"
                Case Enums.Bemessungsnormen.NTC_2008
                    Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "NTC:2008"
                Case Else
                    Configs.Tables("Defaultdaten").Rows(0).Item("Norm") = "SIA 265:2012"
            End Select

            'Sprache speichern
            Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache
            ' Any exception while writing config.xml is caught and only reported; the restart
            ' continues with the unsaved settings.
            Try
                Configs.WriteXml(UserData_Dir & "\config.xml")
            Catch
                MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
            End Try

            ' This form is hidden rather than closed, because its handler is still running while
            ' the new form is shown.
            Me.Hide()

            frmNew = New MainForm
            frmNew.Norm = Norm
            ' ShowDialog blocks until the new form closes; only then are this form closed and
            ' disposed, so repeated restarts nest modal loops.
            frmNew.ShowDialog()
            Close()
            Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Switches to DIN: store the choice, save the config, then replace this form with a new
    ''' MainForm running on that norm.
    ''' </summary>
    Private Sub DIN10522008ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DIN10522008ToolStripMenuItem.Click
        Dim newFrm As MainForm
        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Norm is set on this form as well as on the new one.
            Norm = Enums.Bemessungsnormen.DIN1052_2004

            ' The norm text goes to the column at index 1, while MenuItem_new_Click addresses the
            ' column by the name "Norm"; reordering the Defaultdaten columns affects these
            ' handlers.
            Configs.Tables("Defaultdaten").Rows(0).Item(1) = "DIN 1052:2008"
            Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache
            ' A failed write is only reported, and the switch still goes ahead.
            Try
                Configs.WriteXml(UserData_Dir & "\config.xml")
            Catch
                MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
            End Try

            Me.Hide()
            newFrm = New MainForm
            newFrm.Norm = Enums.Bemessungsnormen.DIN1052_2004

            ' Blocks until the new form is closed; Close and Dispose of this form follow
            ' afterwards.
            newFrm.ShowDialog()

            Close()
            Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Switches to SIA 265 with the same save-and-restart sequence as the DIN handler.
    ''' </summary>
    Private Sub SIA2652003ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SIA2652003ToolStripMenuItem.Click
        Dim newFrm As MainForm

        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Norm = Enums.Bemessungsnormen.SIA_265

            ' Writes the SIA text by column index, like the other norm handlers.
            Configs.Tables("Defaultdaten").Rows(0).Item(1) = "SIA 265:2012"
            Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache
            Try

                Configs.WriteXml(UserData_Dir & "\config.xml")
            Catch
                MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
            End Try

            Me.Hide()

            newFrm = New MainForm
            newFrm.Norm = Enums.Bemessungsnormen.SIA_265


            newFrm.ShowDialog()

            Close()
            Dispose()

        End If
    End Sub

    ''' <summary>
    ''' Switches to Eurocode 5; unlike the other norm handlers, it disposes Configs after writing
    ''' and ends with Me.Dispose alone.
    ''' </summary>
    Private Sub Eurocode5ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Eurocode5ToolStripMenuItem.Click
        Dim newFrm As MainForm

        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Norm = Enums.Bemessungsnormen.EC5

            ' Stores the Eurocode text in the column at index 1.
            Configs.Tables("Defaultdaten").Rows(0).Item(1) = "Eurocode 5"
            Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache
            Try
                Configs.WriteXml(UserData_Dir & "\config.xml")
            Catch
                MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
            End Try
            Configs.Dispose()

            Me.Hide()

            newFrm = New MainForm
            newFrm.Norm = Enums.Bemessungsnormen.EC5

            ' Modal: the following Dispose runs only after the new form closes.
            newFrm.ShowDialog()

            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Switches to NTC:2008 with the same save-and-restart sequence as the DIN handler.
    ''' </summary>
    Private Sub NTC2008ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NTC2008ToolStripMenuItem.Click
        Dim newFrm As MainForm

        If MsgBox(Sprache.Dlg_Lastwechsel, MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Norm = Enums.Bemessungsnormen.NTC_2008

            ' The NTC text is written by column index, as in the other norm handlers.
            Configs.Tables("Defaultdaten").Rows(0).Item(1) = "NTC:2008"
            Configs.Tables("Defaultdaten").Rows(0).Item("Sprache") = Sprache.Sprache
            Try

                Configs.WriteXml(UserData_Dir & "\config.xml")
            Catch
                MsgBox("Config file is missing!", MsgBoxStyle.Exclamation)
            End Try

            Me.Hide()

            newFrm = New MainForm
            newFrm.Norm = Enums.Bemessungsnormen.NTC_2008

            newFrm.ShowDialog()

            Close()
            Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Opens the user material editor on holzwerkstoffe.xml under UserData_Dir, passing the
    ''' localized caption, button text and the Sprache object.
    ''' </summary>
    Private Sub BenutzerwerkstoffToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem_Benutzerwerkstoffe.Click
        Dim usermat As Frm_UserMaterials
        usermat = New Frm_UserMaterials(UserData_Dir & "\holzwerkstoffe.xml", Sprache.Dlg_EigeneWerkstoffe_caption, Sprache.Dlg_EigeneWerkstoffe_ButtonText, Sprache)
        usermat.StartPosition = FormStartPosition.CenterScreen
        ' Shown modally, so the main form waits until the editor is closed.
        usermat.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the manual PDF matching the current language; german, french and italian have their
    ''' own files, any other language gets the English one.
    ''' </summary>
    Private Sub MenuItem_Doks_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles MenuItem_Doks.Click
        '20120403 Referenz aufs Handbuch, readme nicht aufrufbar bei CP
        Dim filename As String
        Select Case Sprache.Sprache
            Case "german"
                filename = "manhbv5_de.pdf"
            Case "french"
                filename = "manhbv5_fr.pdf"
            Case "italian"
                filename = "manhbv5_it.pdf"
            Case Else
                filename = "manhbv5_en.pdf"
        End Select
        ' Any exception from Process.Start, such as a missing file or no program to open it, is
        ' caught and reported with the localized loading error.
        Try
            Diagnostics.Process.Start(UserData_Dir & "\manual\" & filename)
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Shows the info dialog modally.
    ''' </summary>
    Private Sub MenuItem_Info_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles MenuItem_Info.Click
        Dim info As New InfoCopyrights()
        info.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a fixed approval PDF under UserData_Dir\doc; a failure shows the localized loading
    ''' error.
    ''' </summary>
    Private Sub ToolStripMenuItem_Zulassung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Zulassung.Click
        Try
            Process.Start(UserData_Dir & "\doc\Z_9_1-342 VB 2010.pdf")
        Catch
            MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' German users get the German document; every other language opens the English one.
    ''' </summary>
    Private Sub ETA130699VBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ETA130699VBToolStripMenuItem.Click

        Select Case Sprache.Sprache
            Case "german"
                Try
                    Process.Start(UserData_Dir & "\doc\ETA-13-0699_VB_dt.pdf")
                Catch
                    MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
                End Try
            Case Else
                Try
                    Process.Start(UserData_Dir & "\doc\ETA-13-0699_VB_en.pdf")
                Catch
                    MsgBox(Sprache.EM_LoadingFileFailed, MsgBoxStyle.Exclamation)
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' Every item click on this context menu runs the same DXF export, since e.ClickedItem is not
    ''' inspected.
    ''' </summary>
    Private Sub ContextMenuStrip_DXF_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip_DXF.ItemClicked
        'DXF Export
        If SaveFileDialog_dxf.ShowDialog = DialogResult.OK Then
            ' Any exception during the export is caught and reported as a saving error; nothing is
            ' exported if the save dialog is cancelled.
            Try
                Dim dxf As New DxfExport

                ' The connector cross section of the current HbvTraeger is written to the file
                ' chosen in the dialog.
                dxf.ExportVerbinderQuerschnitt(HbvTraeger, SaveFileDialog_dxf.FileName)
            Catch ex As Exception
                MsgBox(Sprache.EM_SavingError)
            End Try

        End If
    End Sub


End Class
