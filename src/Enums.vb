''' <summary>
''' Groups the program's option lists as enums nested in one class, so other code names them as
''' Enums.X or imports the class, as the fire calculation does. Each member gets a value counting
''' from 0 in declaration order, so inserting or reordering members changes any stored or compared
''' number. Only the values listed in a Select Case get their own branch: the fire calculation sends
''' DIN1052_2004 and SIA_265 to their own routines and every other Bemessungsnormen value to the
''' Eurocode one.
''' </summary>
Public Class Enums
    Public Enum Lastart
        Gleichlast
        Einzellast
        Blocklast
    End Enum
    Public Enum Beton
        C20_25
        C25_30
        C30_37
        C35_45
        C40_45
        C45_55
        C50_60
    End Enum

    Public Enum KLED
        staendig
        lang
        mittel
        kurz
        sehr_kurz
    End Enum
    Public Enum Bemessungssituationen
        staendig_voruebergehend
        g_staendig
        rare_selten
        perm_quasistaendig
    End Enum
    Public Enum Bemessungsnormen
        DIN1052_2004
        SIA_265
        EC5
        NTC_2008
    End Enum
    Public Enum StbNormen
        DIN1045
        SIA_261
        EC2
        NTC_2008
    End Enum
    ''' <summary>
    ''' The fire calculation matches only these three; any other number cast to HolzTyp receives the
    ''' softwood values there.
    ''' </summary>
    Public Enum HolzTyp
        SW
        HW
        GL
    End Enum
    Public Enum Verbindertyp
        SOLLAVO_VB_100
        SOLLAVO_VB_165
    End Enum
    Public Enum Einschraubwinkel
        SOLLAVO_90_45_links
        SOLLAVO_90_45_rechts
        SOLLAVO_135_45
    End Enum
    Public Enum Grenzzustand
        Tragfaehigkeit
        Gebrauchstauglichkeit
        Brand
    End Enum
    Public Enum Zeitpunkt
        t0
        too
    End Enum
    Public Enum Ueberlagerungsnorm
        DIN1055_100
        SIA260
        EC0
        NTC
    End Enum
    Public Enum BrandschutzNorm
        DIN4102
        EC1995_1_2
        SIA
    End Enum
    Public Enum FittingDirection
        horizontal
        vertical
    End Enum
    Public Enum InnenlagerZustand
        temoraer
        permanent
    End Enum

    Public Enum ExportOptionen
        print
        ToPdf
        ToRtf
        ToXls
        ToHtml
    End Enum
End Class
