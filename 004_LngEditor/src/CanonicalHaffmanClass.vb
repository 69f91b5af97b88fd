' Turns a list of strings into a canonical-style prefix code for the characters they contain. It
' counts how often each character occurs and gets Huffman code lengths from the Huffman and Tree
' classes. It then rebuilds a code tree level by level, so each symbol keeps its code length but
' receives a new bit string. Main runs the steps in a fixed order: Run clears the shared fields,
' counts characters and lets Tree.traverse report each code and symbol through fd; btCanonical
' then grows the tree in an off-screen TreeView and flattens it by level. The Shared fields strarr
' and Symbols carry the Huffman output between these steps and are common to all instances. The
' result is a list of CharAndBitsCode entries, one per tree node, grouped by level and framed by a
' leading and a trailing NULL entry.
Imports System.Windows.Forms

Public Class CanonicalHaffmanClass

  ''' <summary>
  ''' Form whose tsPB progress bar is advanced once per code length while the tree is built.
  ''' </summary>
  Private dlgMain_ As LngEditForm
  ''' <summary>
  ''' Pairs a Huffman code with its symbol; Run fills arraySymbolsAndCode with these, and
  ''' setNewCharCode consumes them.
  ''' </summary>
  Private Structure CodeAndSymbol
    Dim code As String
    Dim symbol As Char
  End Structure

  ''' <summary>
  ''' Result of setNewCharCode: the new bit string and the symbol it was given to.
  ''' </summary>
  Public Structure tr
    Dim code As String
    Dim symbol As Char
  End Structure

  ''' <summary>
  ''' Never displayed; it serves as a tree whose nodes are named by their bit prefix ("0", "01",
  ''' ...) under a node named ROOT, so Nodes.Find can locate any prefix.
  ''' </summary>
  Private treeView2 As New TreeView
  ''' <summary>
  ''' Huffman codes in traversal order, each followed by "/", appended by fd; Symbols holds the
  ''' matching symbol at the same position.
  ''' </summary>
  Public Shared strarr As String
  Public Shared Symbols As New List(Of Char)
  Public Shared strSymbols As String
  Public Shared standartSticticsString As String
  Private arraySymbolsAndCode As New ArrayList
  Private inputArrayList As New ArrayList
  ''' <summary>
  ''' Full-length nodes added during the current length pass; its Count is compared with the number
  ''' of codes needed at that length.
  ''' </summary>
  Private addNodeInCanonicalTree As New List(Of String)

  Public Sub New(ByVal dlgProgress As LngEditForm)
    dlgMain_ = dlgProgress
  End Sub

  ''' <summary>
  ''' Главная функция запускающая процес сжатия списка содержащего значения из таблицы общей статистики( код-значение)
  ''' </summary>
  ''' <param name="inArrayList">списки которые нужно перевести((ключ)-(значение))</param>
  ''' <returns> ArrayList - canonicalHanffman компрессованные данные ArrayList have int and char </returns>
  Public Function Main(ByVal inArrayList As ArrayList) As ArrayList
    inputArrayList = New ArrayList
    ' The caller's list itself is used, so Run strips characters from it and removes items until
    ' it is empty.
    inputArrayList = inArrayList
    Run(inputArrayList)
    Dim s = btCanonical()

    Return s
  End Function

  ''' <summary>
  ''' Tree.traverse calls this once per leaf, and Run later pairs codes and symbols by the order of
  ''' these calls.
  ''' </summary>
  Public Shared Sub fd(ByVal code As String, ByVal symbol As Char)
    strarr = strarr + code + "/"
    Symbols.Add(symbol)
  End Sub

  ''' <summary>
  ''' Clears shared and per-instance results so nothing from an earlier call carries into this one.
  ''' </summary>
  Private Sub nullableGlobleFields()
    If strarr IsNot Nothing AndAlso strarr.Length > 0 Then
      strarr = String.Empty
    End If
    If standartSticticsString IsNot Nothing AndAlso standartSticticsString.Length > 0 Then
      standartSticticsString = String.Empty
    End If

    If strSymbols IsNot Nothing AndAlso strSymbols.Length > 0 Then
      strSymbols = String.Empty
    End If
    If Me.arraySymbolsAndCode IsNot Nothing AndAlso arraySymbolsAndCode.Count > 0 Then
      arraySymbolsAndCode = New ArrayList
    End If

    If Me.arraytoreturn IsNot Nothing AndAlso arraytoreturn.Count > 0 Then
      arraytoreturn = New ArrayList
    End If

    If Symbols IsNot Nothing AndAlso Symbols.Count > 0 Then
      Symbols = New List(Of Char)
    End If
  End Sub

  ''' <summary>
  ''' Processing arraylist (format of input arraylist is symbol combined with "+" and that means link )
  ''' </summary>
  ''' <param name="chsr">symbol for chek</param>
  Public Function processingInputArrayList(ByVal chsr As Char) As UnicodeSymbol
    ' Counts every occurrence of chsr across all items and removes it from them, so a character is
    ' counted only once overall. Example: items "ab+a" and "a" with 'a' split into 3 and 2 parts,
    ' giving 2+1=3, and the items become "b+" and "".
    Dim countPositionStart As Integer = 0
    Dim linkarray() As String = Nothing
    Dim i As Integer = 0
    While i < inputArrayList.Count()
      Dim linkstring As String = CStr(inputArrayList.Item(i))
      If String.Empty = linkstring Then
        i = i + 1
        Continue While
      End If
      linkarray = linkstring.Split(chsr)
      countPositionStart += linkarray.Length() - 1
      inputArrayList.Item(i) = linkstring.Replace(chsr.ToString, "")
      i = i + 1
    End While
    Return New UnicodeSymbol With {.symbolsmane = chsr, .countposition = countPositionStart}
  End Function



  Private Sub Run(ByVal inputArrayList As ArrayList)
    nullableGlobleFields()

    Dim IncludeInputArrayList As New Huffman
    Dim unicodeSymbolArrayList As New ArrayList
    Dim lastSymbolsAndCodeArrayList As New ArrayList
    Dim canonicalSymbArrayList As ArrayList
    lastSymbolsAndCodeArrayList = inputArrayList
    If inputArrayList.Count = 0 Then
      Return
    End If

    ' Repeats until every item is stripped empty and removed. The first character of a non-empty
    ' item is never one already counted, because counting removes it from all items; so each
    ' distinct character yields one UnicodeSymbol with a count of at least one, in first-seen
    ' order.
    While lastSymbolsAndCodeArrayList.Count > 0
      Dim iter As Integer = 0
      While iter < inputArrayList.Count
        Dim arreyItem As String = CStr(inputArrayList.Item(iter))
        If arreyItem.Length() = 0 Then
          ' Removing shifts the next item into the same index, so iter is not advanced.
          lastSymbolsAndCodeArrayList.RemoveAt(iter)
          If lastSymbolsAndCodeArrayList.Count = 0 Then
            Exit While
          End If
          Continue While
        End If
        Dim lastSymbolWitchReturnedFromInputArrayList As Char = arreyItem.Chars(0)
        unicodeSymbolArrayList.Add(processingInputArrayList(lastSymbolWitchReturnedFromInputArrayList))
        iter += 1
      End While
    End While

    ' Weights are indexed by position in unicodeSymbolArrayList, and traverse maps each position
    ' back to its symbol through the same list.
    IncludeInputArrayList.growTree(unicodeSymbolArrayList)
    IncludeInputArrayList.makeCode(unicodeSymbolArrayList)

    canonicalSymbArrayList = New ArrayList
    Dim splits() As String = New String(-1) {}
    ' Drops the trailing "/" so Split gives one code per symbol.
    strarr = strarr.Remove(strarr.LastIndexOf("/"c))
    splits = strarr.Split("/"c)
    Dim i As Integer
    ' fd appended codes and symbols together, so the same index pairs each code with its symbol.
    For i = 0 To Symbols.Count - 1
      Dim a As CodeAndSymbol = Nothing
      a.code = splits(i)
      a.symbol = Symbols(i)
      Me.arraySymbolsAndCode.Add(a)
    Next
    For Each rr As String In splits
      canonicalSymbArrayList.Add(rr)
    Next

    canonicalSymbArrayList.Sort()
  End Sub

  ''' <summary>
  ''' Linear search by code; returns Nothing, the zero Char, when no pair matches.
  ''' </summary>
  Private Function searchCharByCode(ByVal sear As String) As Char
    Dim symbol As Char
    Dim item As CodeAndSymbol
    For Each o In Me.arraySymbolsAndCode
      item = DirectCast(o, CodeAndSymbol)
      If item.code = sear Then
        symbol = item.symbol
        Return symbol
      End If
    Next
    Return Nothing
  End Function

  ''' <summary>
  ''' Adds the path for positionChar one prefix at a time: i is the last index of the next prefix
  ''' and positionstring names the node to attach it to. If that parent is absent, elem(0) throws
  ''' IndexOutOfRangeException; the handler drops the last character of positionstring, falling back
  ''' to ROOT, and restarts at i=0. Example, "01" with only ROOT present: "01" and "0" are missing,
  ''' so it backs off to ROOT, then adds "0" and "01".
  ''' </summary>
  Public Function bildCanonicalTreeWithBiggestLenght(ByVal positionChar() As Char, ByVal positionstring As String, ByVal i As Integer) As Boolean
    Dim co As String = Nothing
    Try
      Dim temp As String = Nothing
      Dim elem() As TreeNode = Me.treeView2.Nodes.Find(positionstring, True)
      Dim tr As New TreeNode
      If i >= positionChar.Length Then
        Return True
      End If
      For j As Integer = 0 To i
        temp += Convert.ToString(positionChar(j))
      Next
      tr.Name = temp
      Dim chekTempTree() As TreeNode = Me.treeView2.Nodes.Find(temp, True)
      If chekTempTree.Length = 0 Then
        elem(0).Nodes.Add(tr)
      End If
      i += 1
      bildCanonicalTreeWithBiggestLenght(positionChar, temp, i)
    Catch ex As System.IndexOutOfRangeException
      co = positionstring.Remove(positionstring.Length - 1)
      If co = "" Then
        co = "ROOT"
      End If
      bildCanonicalTreeWithBiggestLenght(positionChar, co, 0)
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Same walk as bildCanonicalTreeWithBiggestLenght, but a newly added node as long as the whole
  ''' code is recorded in addNodeInCanonicalTree. A string already in the tree, such as a prefix of
  ''' a longer code, is not recorded, so it never becomes a leaf.
  ''' </summary>
  Public Function bildCanonicalTree(ByVal positionChar() As Char, ByVal positionstring As String, ByVal i As Integer) As Boolean
    Dim co As String = Nothing
    Try
      Dim temp As String = Nothing
      Dim elem() As TreeNode = Me.treeView2.Nodes.Find(positionstring, True)
      Dim tr As New TreeNode
      If i >= positionChar.Length Then
        Return True
      End If
      For j As Integer = 0 To i
        temp += Convert.ToString(positionChar(j))
      Next
      tr.Name = temp
      Dim chekTempTree() As TreeNode = Me.treeView2.Nodes.Find(temp, True)
      If chekTempTree.Length = 0 Then
        elem(0).Nodes.Add(tr)
        If temp.Length = positionChar.Length Then
          Me.addNodeInCanonicalTree.Add(temp)
        End If
      End If
      i += 1
      bildCanonicalTree(positionChar, temp, i)
    Catch ex As System.IndexOutOfRangeException
      co = positionstring.Remove(positionstring.Length - 1)
      If co = "" Then
        co = "ROOT"
      End If
      bildCanonicalTree(positionChar, co, 0)
    End Try
    Return True
  End Function

  Public Sub transformStandartToCanonicalTree()
    ' An empty list leaves no codes, and the tree keeps only ROOT.
    If String.IsNullOrEmpty(strarr) Then Return
    Dim count As Integer = 0
    Dim toReturn As New List(Of String)
    Dim incList As New List(Of String)
    Dim s1() As String = strarr.Split("/"c)
    For Each s As String In s1
      If s = "" Then
        Continue For
      End If
      incList.Add(s)
    Next
    ' Sorts codes shortest first, and equal lengths by string comparison.
    Dim sss As New StringComparer
    incList.Sort(0, incList.Count, sss)
    Dim sb As Integer
    ' Keeps one representative per distinct length in increasing length, so reading toReturn
    ' backwards handles the longest length first.
    For Each element As String In incList

      ' findeElementWhisTheSameLenght never returns index 0, so a first code alone at its length
      ' is added directly.
      If Me.findeElementWhisTheSameLenght(incList, element.Length).Count = 0 Then
        toReturn.Add(element)
      Else
        Dim myvar As String = Me.findeElementWhisTheSameLenght(incList, element.Length).Item(0)
        If toReturn.IndexOf(myvar) > 0 Then
          Continue For
        Else
          toReturn.Add(myvar)
        End If
      End If
    Next
    ' Number of codes at the greatest length; these are placed before any others.
    sb = findeElementWhisTheSameLenght(incList, incList.Item(incList.Count - 1).Length).Count
    count = toReturn.Count - 1

    dlgMain_.tsPB.Value = 0
    dlgMain_.tsPB.Maximum = Symbols.Count
    Dim i As Integer = 0
    ' Per length, rec is the number of codes needed, and sd lists every bit string of that length
    ' in ascending order.
    While count >= 0
      i += 1
      Dim rec As Integer = 0
      For k As Integer = 0 To incList.Count - 1
        If toReturn(count).Length = incList.Item(k).Length Then
          rec += 1
        End If
      Next
      Me.addNodeInCanonicalTree = New List(Of String)
      Dim sd = New List(Of String)
      sd = Me.generetedBitsArray(toReturn(count))
      Application.DoEvents()
      dlgMain_.tsPB.Value = i
      Dim s As Integer = 0
      While s < sd.Count
        ' The first sb strings, starting from all zeros, become the longest codes; rec is zeroed
        ' so the loop ends once they are placed.
        If sb > 0 Then
          rec = 0
          Dim chrs() As Char = sd.Item(s).ToCharArray()
          Me.bildCanonicalTreeWithBiggestLenght(chrs, sd.Item(s), 0)
          sb -= 1
          s += 1
          Continue While
        End If
        ' Shorter lengths take the smallest strings not already used as prefixes, stopping once
        ' rec new leaves exist. Example: codes "0","10","11" give "00" and "01" for length 2; for
        ' length 1, "0" is already their parent, so "1" becomes the leaf.
        If rec = Me.addNodeInCanonicalTree.Count OrElse rec = 0 Then
          Exit While
        End If
        Dim chrs1() As Char = sd.Item(s).ToCharArray()
        Me.bildCanonicalTree(chrs1, sd.Item(s), 0)
        s += 1
      End While
      count -= 1
    End While
  End Sub

  ''' <summary>
  ''' Starts from the all-zero string of listarrg's length and appends the binary successor until
  ''' all ones, returning all 2^n strings in order, e.g. "00","01","10","11"; only the length of
  ''' listarrg matters.
  ''' </summary>
  Public Function generetedBitsArray(ByVal listarrg As String) As List(Of String)
    Dim toReturn As New List(Of String)
    Dim countt As New System.Collections.BitArray(0)
    Dim incBits As New System.Collections.BitArray(0)
    toReturn.Add(listarrg.Replace("1", "0"))

    Dim nextItem As Integer = 0
    Do
      Dim item As Integer = nextItem
      Application.DoEvents()
      While item < toReturn.Count
        Dim chars() As Char = New Char(toReturn.Item(item).ToCharArray.Length - 1) {}
        chars = toReturn.Item(item).ToCharArray()
        countt = New System.Collections.BitArray(chars.Length)
        Dim incBool As Boolean = Nothing
        incBits = New System.Collections.BitArray(chars.Length)
        incBool = True
        ' With no '1' after the first character, the last bit is 0 (for lengths above one) and
        ' adding one only sets it; otherwise bitsAdding carries.
        If toReturn.Item(item).LastIndexOf("1"c) > 0 Then
          incBool = False
        End If
        For j As Integer = 0 To chars.Length - 1
          Dim bl As Boolean = Nothing
          If chars(j) = "0"c Then
            bl = False
          End If
          If chars(j) = "1"c Then
            bl = True
          End If
          countt.Set(j, bl)
        Next

        If incBool Then
          countt.Set(countt.Length - 1, True)
          incBits = countt
        Else
          countt = New System.Collections.BitArray(bitsAdding(countt, countt.Count))
        End If

        Dim origStr As New String(chars)
        origStr = Nothing
        For j As Integer = 0 To countt.Count - 1
          If countt.Get(j) = True Then
            origStr = origStr + "1"
          Else
            origStr = origStr + "0"
          End If
        Next
        toReturn.Add(origStr)
        Dim tre As String = origStr
        Dim chek As String = tre.Replace("1", "")
        If chek = "" Then
          Return toReturn
        End If
        ' Each pass increments the newest string; item is pushed past Count so the inner While
        ' ends and Do restarts at nextItem.
        nextItem += 1
        item = nextItem
        item += 1
      End While
    Loop
  End Function

  ''' <summary>
  ''' Scans from the end down to index 1, so the result's first item is the last matching code in
  ''' lst and lst(0) is never included.
  ''' </summary>
  Public Function findeElementWhisTheSameLenght(ByVal lst As List(Of String), ByVal elementleght As Integer) As List(Of String)
    Dim A As New List(Of String)
    For j As Integer = lst.Count - 1 To 1 Step -1
      If elementleght = lst.Item(j).Length Then
        A.Add(lst.Item(j))
      End If
    Next
    Return A
  End Function

  Private arraytoreturn As New ArrayList
  Private Function btCanonical() As ArrayList

    treeView2.Nodes.Clear()
    Dim nl As New TreeNode
    nl.Text = "ROOT"
    nl.Name = "ROOT"
    treeView2.Nodes.Add(nl)

    transformStandartToCanonicalTree()


    ' Rebuilds the tree from ROOT, then emits it level by level.
    Dim root() As TreeNode = treeView2.Nodes.Find("ROOT", True)
    If root.Length < 0 Then
      MessageBox.Show("Cannot finde RootElement", "Alarm")

      Return Nothing
    End If

    ' Follows first children from ROOT; the longest codes start at all zeros and are added first,
    ' so this counts the longest code length. Example: ROOT, "0", "00" gives 2.
    Dim depth As Integer = 0
    Dim rootNode As New TreeNode
    rootNode = root(0)
    Do
      If rootNode.FirstNode IsNot Nothing Then
        rootNode = rootNode.FirstNode
        depth += 1
      End If

    Loop While rootNode.FirstNode IsNot Nothing

    arraytoreturn = New ArrayList
    Dim i As Integer = 0
    Dim counter As Integer = 0
    ' GetNodeLine(0) is empty because ROOT's children sit at level 1, so entries start at level 1
    ' with numberBlok 2. Inner nodes give "NULL", leaves a symbol.
    While i <= depth
      Dim tempList As New List(Of String)
      For Each tr As TreeNode In GetNodeLine(i)
        If tr.FirstNode IsNot Nothing Then
          tempList.Add("NULL")
        Else
          tempList.Add(tr.Name)
        End If
      Next

      For Each fg As String In tempList
        Dim toadd As String = ""
        Dim chr As Char = Nothing
        If fg = "NULL" Then
          toadd = fg
        Else
          Dim r As tr = Nothing
          r = setNewCharCode(fg)
          toadd = r.code
          chr = r.symbol
        End If

        Dim CharCode As New CharAndBitsCode
        CharCode.numberBlok = i + 1
        CharCode.bitsCode = toadd
        CharCode.symbl = chr
        counter += 1
        arraytoreturn.Add(CharCode)

      Next
      i += 1

    End While
    ' A NULL with block 1 precedes the level entries and a NULL with block depth+2 follows them.
    ' Example for "0","10","11": 1 NULL, 2 NULL, 2 "1", 3 "00", 3 "01", 4 NULL.
    Dim fcharCode As New CharAndBitsCode
    fcharCode.numberBlok = 1
    fcharCode.bitsCode = "NULL"
    arraytoreturn.Insert(0, fcharCode)
    Dim lastcharCode As New CharAndBitsCode
    lastcharCode.numberBlok = depth + 2
    lastcharCode.bitsCode = "NULL"
    arraytoreturn.Add(lastcharCode)
    Return arraytoreturn

  End Function

  ''' <summary>
  ''' Hands the leaf to the first remaining symbol whose Huffman code has the same length and
  ''' removes that pair, so each symbol is used once; it returns right after Remove, so the loop
  ''' never continues over the changed list.
  ''' </summary>
  Private Function setNewCharCode(ByVal cod As String) As tr
    Dim item As CodeAndSymbol
    For Each nk As Object In Me.arraySymbolsAndCode
      item = DirectCast(nk, CodeAndSymbol)
      If cod.Length = item.code.Length Then
        Dim tt As New tr
        tt.code = cod
        tt.symbol = item.symbol
        arraySymbolsAndCode.Remove(item)
        Return tt
      End If
    Next
    Return Nothing
  End Function

  ''' <summary>
  ''' Depth-first collection of nodes at TreeNode.Level n, left to right; it does not descend below
  ''' a matching node.
  ''' </summary>
  Private Sub GetNodeLineR(ByVal node As TreeNode, ByVal sA As ArrayList, ByVal n As Integer, ByVal counter As Integer)
    If node.Level = n Then
      sA.Add(node)
    Else
      For Each nde As TreeNode In node.Nodes
        counter += 1
        GetNodeLineR(nde, sA, n, counter)
      Next
    End If
  End Sub

  Private Function GetNodeLine(ByVal n As Integer) As ArrayList
    Dim sA As New ArrayList
    Dim nde As TreeNode
    For Each nde In treeView2.Nodes.Item(0).Nodes
      GetNodeLineR(nde, sA, n, 0)
    Next
    Return sA
  End Function


  ''' <summary>
  ''' Adds one to a bit string whose index 0 is the most significant bit: it reverses the bits,
  ''' reads them as an Int32, adds 1, converts back, reverses again and keeps the last lenght bits.
  ''' Example: "001" reads as 1, becomes 2, returns "010".
  ''' </summary>
  Private Function bitsAdding(ByVal incbits As System.Collections.BitArray, ByVal lenght As Integer) As System.Collections.BitArray
    incbits = New System.Collections.BitArray(reverseBits(incbits))
    Dim incbytesarray() As Byte
    Dim countbytesArray() As Byte
    Dim count As Integer = 0
    Dim newincbitsArray As System.Collections.BitArray
    Dim bb As New System.Collections.BitArray(incbits)
    bb.SetAll(False)
    bb.Set(bb.Count - 1, True)

    Dim metrix As Integer = 0
    If incbits.Length < 4 Then
      metrix = incbits.Count + (4 - incbits.Count)
    Else
      metrix = incbits.Count
    End If

    ' Allocates at least five bytes so ToInt32 always has four to read.
    ReDim incbytesarray(metrix)
    incbits.CopyTo(incbytesarray, 0)
    If incbytesarray.Length < 4 Then
      incbytesarray(4) = 0
    End If
    count = BitConverter.ToInt32(incbytesarray, 0) + 1
    countbytesArray = BitConverter.GetBytes(count)
    newincbitsArray = New System.Collections.BitArray(countbytesArray)

    Dim countbitsArray As New System.Collections.BitArray(lenght)
    Dim ranger As Integer = lenght - 1
    newincbitsArray = New System.Collections.BitArray(reverseBits(newincbitsArray))
    For j As Integer = newincbitsArray.Count To newincbitsArray.Count - lenght + 1 Step -1
      countbitsArray.Item(ranger) = newincbitsArray.Get(j - 1)
      ranger = ranger - 1
    Next
    Return countbitsArray
  End Function

  ''' <summary>
  ''' Returns a new BitArray with the bit order reversed.
  ''' </summary>
  Private Function reverseBits(ByVal incbits As System.Collections.BitArray) As System.Collections.BitArray
    Dim bb As New System.Collections.BitArray(incbits.Length)
    Dim i As Integer
    Dim j As Integer = 0
    For i = incbits.Length To 1 Step -1
      bb.Item(j) = incbits.Item(i - 1)
      j += 1
    Next
    Return bb
  End Function

End Class
