' Builds a Huffman tree from weights given per list position and records each position's code.
' growTree must run before makeCode: it makes a leaf for every nonzero weight and merges the two
' lightest trees until only the root remains in tree(0). makeCode walks that root through
' Tree.traverse, which fills code and reports each leaf to CanonicalHaffmanClass.fd.
Imports System
Imports System.Collections

Friend Class Huffman

  ''' <summary>
  ''' 2^16 is the number of Char values, so the tables have one slot per possible 16-bit index.
  ''' </summary>
  Public Shared ALPHABETSIZE As Integer = (2 ^ 16)

  Private tree() As Tree = New Tree((ALPHABETSIZE) - 1) {}
  Private weights() As Integer = New Integer((ALPHABETSIZE) - 1) {}
  Public code() As String = New String((ALPHABETSIZE) - 1) {}

  Private Function getLowestTree(ByVal used As Integer) As Integer
    Dim i, lowest As Integer
    lowest = 0
    For i = 1 To used - 1
      If (tree(i).weight < tree(lowest).weight) Then
        lowest = i
      End If
    Next i

    Return lowest
  End Function

  Public Sub growTree(ByVal data As ArrayList)
    Dim i As Integer
    Dim symbol As Integer
    For symbol = 0 To data.Count - 1
      weights(symbol) = DirectCast(data(symbol), UnicodeSymbol).countposition
    Next symbol


    Dim weight As Integer
    Dim would_collide As Integer
    Dim pointer As Integer = 0
    For i = 0 To (ALPHABETSIZE) - 1
      weight = weights(i)
      If weight <> 0 Then
        tree(pointer) = New Tree(i, weight, True)
        pointer = pointer + 1
      End If
    Next i

    ' Removes the lightest tree by moving the last one into its slot, then replaces the next
    ' lightest with a parent weighing both; ties go to the lowest index. Example weights 3,1,1:
    ' the two 1s merge into 2, then 2 and 3 into 5.
    While (pointer > 1)
      would_collide = getLowestTree(pointer)
      Dim incWeight As Integer = (tree(would_collide).weight)

      Dim newguy As New Tree
      newguy.child0 = tree(would_collide)
      pointer = pointer - 1
      tree(would_collide) = tree(pointer)

      would_collide = getLowestTree(pointer)

      newguy.child1 = tree(would_collide)
      newguy.weight = (incWeight + tree(would_collide).weight)
      tree(would_collide) = newguy
    End While

  End Sub

  Public Sub makeCode(ByVal ar As ArrayList)
    tree(0).traverse("", Me, weights, ar)
  End Sub

  ''' <summary>
  ''' Concatenates the stored code of each given position.
  ''' </summary>
  Public Function coder(ByVal data() As Integer) As String
    Dim result As String = ""
    For i As Integer = 0 To data.Length - 1
      result = result + code(data(i))
    Next i
    Return result
  End Function

End Class
