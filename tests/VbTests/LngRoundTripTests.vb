Imports System.IO
Imports LngEditor

Public Class LngRoundTripTests

    <Fact>
    Public Sub UnevenCharUseReopensUnchanged()
        ' "a" 1 bit, "b" 3 bits, the twelve others 5 bits: level 4 holds no char but lies below
        ' level 3, which holds "b".
        Dim texts() As String = {New String("a"c, 64) & New String("b"c, 16), String.Concat(Enumerable.Repeat("cdefghijklmn", 4))}
        Assert.Equal(texts, RoundTrip(texts))

        ' Each zone's offset counts the chars of the zones before it, and an empty zone has 0.
        Dim file As String = TempPath("uneven.lng")
        Using f As LngEditForm = FormWithTexts(texts)
            SaveBin(f, file)
        End Using
        Dim data() As Byte = IO.File.ReadAllBytes(file)
        Dim offset As Integer = 0
        For z As Integer = BitConverter.ToInt32(data, 17) To BitConverter.ToInt32(data, 21) - 1 Step 4
            Dim last As Short = BitConverter.ToInt16(data, z + 2)
            Assert.Equal(If(last = 0, 0, offset), BitConverter.ToInt16(data, z))
            If last > 0 Then offset += (last + 1) * 2
        Next
    End Sub

    <Fact>
    Public Sub NoTextsSave()
        Dim file As String = TempPath("empty.lng")
        Using f As LngEditForm = FormWithTexts()
            SaveBin(f, file)
        End Using
        ' The header's last offset is the end of the file.
        Dim data() As Byte = IO.File.ReadAllBytes(file)
        Assert.Equal(data.Length, BitConverter.ToInt32(data, 29))
    End Sub

    <Fact>
    Public Sub LastTextOfZeroBitsKeepsItsLastByte()
        ' "a" is coded 1, the rarer "b" 00 and "c" 01: 18 + 14 + 8 bits end on a whole byte of
        ' zero bits, all of it "bbbb".
        Dim texts() As String = {New String("a"c, 18) & "bcccccc", "bbbb"}
        Assert.Equal(texts, RoundTrip(texts))
    End Sub

    <Fact>
    Public Sub LastTextOver255CharsOpens()
        Dim texts() As String = {"CB", "en", "short", New String("x"c, 300) & "yz"}
        Assert.Equal(texts, RoundTrip(texts))
    End Sub

    <Fact>
    Public Sub SavingAShorterFileOverALongerOneLeavesNoTail()
        Dim file As String = TempPath("over.lng")
        Using f As LngEditForm = FormWithTexts("CB", "en", "a long text that makes the first file longer", "more", "and more")
            SaveBin(f, file)
        End Using
        Dim texts() As String = {"CB", "en", "short"}
        Using f As LngEditForm = FormWithTexts(texts)
            Answer(Sub() CallPrivate(f, "SaveAsLng", file), Click(DialogResult.OK))
        End Using
        Dim saved As String = TempPath("fresh.lng")
        Using f As LngEditForm = FormWithTexts(texts)
            SaveBin(f, saved)
        End Using
        Assert.Equal(IO.File.ReadAllBytes(saved), IO.File.ReadAllBytes(file))
        Assert.Equal(texts, Reopen(file))
    End Sub

End Class
