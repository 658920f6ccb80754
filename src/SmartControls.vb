' Labelled editors of the program: each keeps the caption Label that Language.LoadLanguageLabel
' fills from the resources by the label's Name (or hides when there is no text for it).

Public Class SmartTextBox
    Inherits System.Windows.Forms.TextBox

    Public Property Label As New System.Windows.Forms.Label
End Class

Public Class SmartComboBox
    Inherits System.Windows.Forms.ComboBox

    Public Property Label As New System.Windows.Forms.Label
End Class

Public Class SmartMaskedEdit
    Inherits System.Windows.Forms.MaskedTextBox

    Public Property Label As New System.Windows.Forms.Label
End Class
