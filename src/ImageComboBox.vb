''' <summary>
''' Interim (issue A): a combo box whose items show the images of its ImageList. Issue B draws
''' them.
''' </summary>
Public Class ImageComboBox
    Inherits ComboBox

    Public Property ImageList As ImageList

End Class
