Namespace SolroRa.Controls.DifferenceEngine

    Public Enum DiffEngineLevel
        ''' <summary>The longest common subsequence of the lines: the smallest set of changes.</summary>
        SlowPerfect
    End Enum

    Public Enum DiffResultSpanStatus
        NoChange
        Replace
        DeleteSource
        AddDestination
    End Enum

    Public Interface IDiffList
        Function Count() As Integer
        Function GetByIndex(ByVal index As Integer) As IComparable
    End Interface

    ''' <summary>One line of a compared text.</summary>
    Public Class TextLine
        Implements IComparable

        Public ReadOnly Property Line As String

        Public Sub New(ByVal line As String)
            Me.Line = line
        End Sub

        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            Return String.CompareOrdinal(Line, DirectCast(obj, TextLine).Line)
        End Function
    End Class

    ''' <summary>A text as a list of its lines.</summary>
    Public Class DiffList_TextString
        Implements IDiffList

        Private ReadOnly _lines As New List(Of TextLine)

        Public Sub New(ByVal text As String)
            If String.IsNullOrEmpty(text) Then Return
            For Each l As String In text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
                _lines.Add(New TextLine(l))
            Next
        End Sub

        Public Function Count() As Integer Implements IDiffList.Count
            Return _lines.Count
        End Function

        Public Function GetByIndex(ByVal index As Integer) As IComparable Implements IDiffList.GetByIndex
            Return _lines(index)
        End Function
    End Class

    ''' <summary>A run of lines that kept, replaced, lost or gained: SourceIndex and DestIndex are where it starts in each list.</summary>
    Public Class DiffResultSpan
        Public Property Status As DiffResultSpanStatus
        Public Property SourceIndex As Integer
        Public Property DestIndex As Integer
        Public Property Length As Integer
    End Class

    ''' <summary>Compares two lists line by line (longest common subsequence) and reports the spans.</summary>
    Public Class DiffEngine
        Private _source As IDiffList
        Private _dest As IDiffList
        Private _report As ArrayList

        ''' <summary>Compares the lists; returns the seconds it took.</summary>
        Public Function ProcessDiff(ByVal source As IDiffList, ByVal destination As IDiffList, ByVal level As DiffEngineLevel) As Double
            Dim started As DateTime = DateTime.Now
            _source = source
            _dest = destination
            _report = New ArrayList()
            Dim n As Integer = source.Count(), m As Integer = destination.Count()
            ' lcs(i, j): the length of the longest common subsequence of source(i..) and destination(j..).
            Dim lcs(n, m) As Integer
            For i As Integer = n - 1 To 0 Step -1
                For j As Integer = m - 1 To 0 Step -1
                    lcs(i, j) = If(Same(i, j), lcs(i + 1, j + 1) + 1, Math.Max(lcs(i + 1, j), lcs(i, j + 1)))
                Next
            Next
            Dim si As Integer, di As Integer
            While si < n OrElse di < m
                If si < n AndAlso di < m AndAlso Same(si, di) Then
                    Add(DiffResultSpanStatus.NoChange, si, di, 1)
                    si += 1 : di += 1
                Else
                    ' Collect the changed block up to the next common line.
                    Dim s0 As Integer = si, d0 As Integer = di
                    While (si < n OrElse di < m) AndAlso Not (si < n AndAlso di < m AndAlso Same(si, di))
                        If di >= m OrElse (si < n AndAlso lcs(si + 1, di) >= lcs(si, di + 1)) Then si += 1 Else di += 1
                    End While
                    Dim replaced As Integer = Math.Min(si - s0, di - d0)
                    If replaced > 0 Then Add(DiffResultSpanStatus.Replace, s0, d0, replaced)
                    If si - s0 > replaced Then Add(DiffResultSpanStatus.DeleteSource, s0 + replaced, d0 + replaced, si - s0 - replaced)
                    If di - d0 > replaced Then Add(DiffResultSpanStatus.AddDestination, s0 + replaced, d0 + replaced, di - d0 - replaced)
                End If
            End While
            Return (DateTime.Now - started).TotalSeconds
        End Function

        Private Function Same(ByVal i As Integer, ByVal j As Integer) As Boolean
            Return _source.GetByIndex(i).CompareTo(_dest.GetByIndex(j)) = 0
        End Function

        Private Sub Add(ByVal status As DiffResultSpanStatus, ByVal sourceIndex As Integer, ByVal destIndex As Integer, ByVal length As Integer)
            Dim last As DiffResultSpan = If(_report.Count > 0, DirectCast(_report(_report.Count - 1), DiffResultSpan), Nothing)
            If last IsNot Nothing AndAlso last.Status = status AndAlso status = DiffResultSpanStatus.NoChange Then
                last.Length += length
            Else
                _report.Add(New DiffResultSpan With {.Status = status, .SourceIndex = sourceIndex, .DestIndex = destIndex, .Length = length})
            End If
        End Sub

        ''' <summary>The spans of the last comparison, in order.</summary>
        Public Function DiffReport() As ArrayList
            Return _report
        End Function
    End Class

End Namespace
