''' <summary>
''' Records for one output tree entry and one character's occurrence count.
''' </summary>
Public Structure CharAndBitsCode
  Public numberBlok As Integer
  Public symbl As Char
  Public bitsCode As String

End Structure

Public Structure UnicodeSymbol
  Public countposition As Integer
  Public symbolsmane As Char
End Structure
