Option Strict On

Imports System.Collections.Generic

''' <summary>
''' Orders strings by length, then by String.CompareTo, which is culture-sensitive. Nothing sorts
''' first. Inside LngEditor this name is found before System.StringComparer, so New StringComparer
''' there creates this class.
''' </summary>
Public Class StringComparer
    Implements IComparer(Of String)

    Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
        If x Is Nothing Then
            If y Is Nothing Then
                ' Если x и y равны null, x = y
                ' и метод возвращает значение 0.
                Return 0
            Else
                ' Если x равен null, а y нет, y
                ' больше, а это значит, что в Compare
                ' значение -1 возвращается для y.
                Return -1
            End If
        Else
            ' Если x не равен null...
            If y Is Nothing Then
                ' ...а y равно null, то значением
                ' метода возвращается значение x > y.
                Return 1
            Else
                ' ...и y не равно null, то сравниваем
                ' длину строки.
                Dim retval As Integer = x.Length.CompareTo(y.Length)

                If retval <> 0 Then
                    ' Если длины строк различаются, длиной строки  
                    ' является значение, возвращаемое методом сравнения.
                    Return retval
                Else
                    ' Если длины строк одинаковы, возвращаемое значение 
                    ' определяется сравнением содержимого строк.
                    Return x.CompareTo(y)
                End If

            End If
        End If
    End Function
End Class
