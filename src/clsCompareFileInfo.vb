Imports System.IO

' Orders comment files oldest first. Each file is named by the tick count at its save, all of
' the same length, so their names give the order in which the comments were saved, whatever
' the files' dates.
Public Class clsCompareFileInfo
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return String.CompareOrdinal(CType(x, FileInfo).Name, CType(y, FileInfo).Name)
    End Function
End Class
