''' <summary>
''' Typ codes of MainForm.Get_Steifigkeit: 1 returns the bending stiffness EI, 2 the axial
''' stiffness EA.
''' </summary>
Public Enum STEIFIGKEIT
    BIEGUNG = 1
    DEHNUNG = 2
End Enum
