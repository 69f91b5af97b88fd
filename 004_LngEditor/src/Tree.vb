' A Huffman tree node: leaves carry a list position and weight, inner nodes have two children.
' traverse walks depth-first, appending "0" toward child0 and "1" toward child1, and gives each
' leaf's code and the symbol at its position in ar to CanonicalHaffmanClass.fd, so strarr and
' Symbols fill in the same order.
Imports System.Collections

Friend Class Tree

  Public child0, child1 As Tree
  Public leaf As Boolean
  Public character As Integer
  Public weight As Integer

  Public Sub New()
  End Sub

  Public Sub New(ByVal character As Integer, ByVal weight As Integer, ByVal leaf As Boolean)
    Me.leaf = leaf
    Me.character = character
    Me.weight = weight
  End Sub

  Public Sub traverse(ByVal code As String, ByVal h As Huffman, ByVal weights() As Integer, ByVal ar As ArrayList)
    If leaf = True Then

      CanonicalHaffmanClass.fd(code, DirectCast(ar(character), UnicodeSymbol).symbolsmane)
      h.code(character) = code
    End If
    If child0 IsNot Nothing Then
      child0.traverse((code & "0"), h, weights, ar)
    End If
    If child1 IsNot Nothing Then
      child1.traverse((code & "1"), h, weights, ar)
    End If
  End Sub

End Class
