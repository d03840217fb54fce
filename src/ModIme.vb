''' <summary>
''' IME codes of the grid columns (Grid.SetIME): the values of System.Windows.Forms.ImeMode.
''' </summary>
Module ModIme
    Public Const MS_OFF As Integer = ImeMode.Off
    Public Const MS_ON_ひらがな As Integer = ImeMode.Hiragana
End Module
