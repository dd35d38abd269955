' Five IComparer classes order ListViewItem rows by one key each: the item text, the file size or
' last write time of a FileInfo held in Tag, or the text at SubItems(3) or SubItems(4). Each
' comparer takes a SortOrder in its constructor and keeps it in m_Sort. Compare casts both
' arguments to ListViewItem, reads the key, and returns the key's CompareTo result. That result is
' negated for any order other than Ascending, so None sorts the same as Descending.
Option Strict On
Option Explicit On

Imports System.IO

Public Class SortByName
    Implements System.Collections.IComparer
    ''' <summary>
    ''' The constructor overwrites this default. Any value other than Ascending, including None,
    ''' makes Compare return the reversed result.
    ''' </summary>
    Private m_Sort As SortOrder = SortOrder.None
    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub
#Region "IComparer Member"
    ''' <summary>
    ''' Compares the Text of the two items with String.CompareTo, which is culture-sensitive rather
    ''' than ordinal.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim TempX As ListViewItem = CType(x, ListViewItem)
        Dim TempY As ListViewItem = CType(y, ListViewItem)

        Dim Val1 As String = TempX.Text
        Dim Val2 As String = TempY.Text

        'Vergleichen...
        'Aufsteigend ?
        If (m_Sort = SortOrder.Ascending) Then
            Return Val1.CompareTo(Val2)
        Else 'Absteigend
            ' Negation flips the sign of the result: "b" against "a" gives 1 when ascending and -1
            ' otherwise.
            Return -1 * Val1.CompareTo(Val2)
        End If
    End Function
#End Region
End Class

Public Class SortBySize
    Implements System.Collections.IComparer
    Private m_Sort As SortOrder = SortOrder.None
    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub
#Region "IComparer Member"
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim TempX As ListViewItem = CType(x, ListViewItem)
        Dim TempY As ListViewItem = CType(y, ListViewItem)

        ' Tag must hold a FileInfo. Any other object makes DirectCast throw, and a Nothing Tag
        ' fails when Length is read.
        Dim Val1 As Long = DirectCast(TempX.Tag(), FileInfo).Length
        Dim Val2 As Long = DirectCast(TempY.Tag(), FileInfo).Length

        'Vergleichen...
        'Aufsteigend ?
        If (m_Sort = SortOrder.Ascending) Then
            Return Val1.CompareTo(Val2)
        Else 'Absteigend
            Return -1 * Val1.CompareTo(Val2)
        End If
    End Function
#End Region
End Class


Public Class SortByDate
    Implements System.Collections.IComparer
    Private m_Sort As SortOrder = SortOrder.None
    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub
#Region "IComparer Member"
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim TempX As ListViewItem = CType(x, ListViewItem)
        Dim TempY As ListViewItem = CType(y, ListViewItem)

        ' Orders rows by last write time. Tag must hold a FileInfo, the same requirement as in
        ' SortBySize.
        Dim Val1 As DateTime = DirectCast(TempX.Tag(), FileInfo).LastWriteTime
        Dim Val2 As DateTime = DirectCast(TempY.Tag(), FileInfo).LastWriteTime

        'Vergleichen...
        'Aufsteigend ?
        If (m_Sort = SortOrder.Ascending) Then
            Return Val1.CompareTo(Val2)
        Else 'Absteigend
            Return -1 * Val1.CompareTo(Val2)
        End If
    End Function
#End Region
End Class

Public Class SortByPlotManager
    Implements System.Collections.IComparer
    Private m_Sort As SortOrder = SortOrder.None
    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub
#Region "IComparer Member"
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim TempX As ListViewItem = CType(x, ListViewItem)
        Dim TempY As ListViewItem = CType(y, ListViewItem)

        Dim Val1 As Int32, Val2 As Int32
        ' A "-" placeholder becomes -1, so it sorts below any non-negative number. For example,
        ' "-" against "0" gives -1.CompareTo(0) = -1, which puts the dash row first when ascending
        ' and last otherwise. Any other text goes through CInt, which throws if the text is not
        ' numeric.
        If TempX.SubItems(3).Text <> "-" Then
            Val1 = CInt(TempX.SubItems(3).Text)
        Else
            Val1 = -1
        End If
        If TempY.SubItems(3).Text <> "-" Then
            Val2 = CInt(TempY.SubItems(3).Text)
        Else
            Val2 = -1
        End If

        'Vergleichen...
        'Aufsteigend ?
        If (m_Sort = SortOrder.Ascending) Then
            Return Val1.CompareTo(Val2)
        Else 'Absteigend
            Return -1 * Val1.CompareTo(Val2)
        End If
    End Function
#End Region
End Class

Public Class SortByPlotConverter
    Implements System.Collections.IComparer
    Private m_Sort As SortOrder = SortOrder.None
    Public Sub New(ByVal Sort As System.Windows.Forms.SortOrder)
        m_Sort = Sort
    End Sub
#Region "IComparer Member"
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim TempX As ListViewItem = CType(x, ListViewItem)
        Dim TempY As ListViewItem = CType(y, ListViewItem)

        ' This column is compared as text, not as a number, so digits order by character: "10"
        ' sorts before "9" when ascending.
        Dim Val1 As String = TempX.SubItems(4).Text
        Dim Val2 As String = TempY.SubItems(4).Text

        'Vergleichen...
        'Aufsteigend ?
        If (m_Sort = SortOrder.Ascending) Then
            Return Val1.CompareTo(Val2)
        Else 'Absteigend
            Return -1 * Val1.CompareTo(Val2)
        End If
    End Function
#End Region
End Class
