Imports System.Text.RegularExpressions

Public Class LanguageFileTests
    ' Every q(n) the VB sources read, plus the computed ranges: grid captions q(32 + column),
    ' chart ranges q(363 + 0..TimeRange), value-chart periods q(498 + 0..TimeRange2). CodeBase, not
    ' Location: the runner shadow-copies the assembly.
    <Fact>
    Public Sub Language_file_has_both_texts_for_every_index_read()
        Dim src As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(New Uri(GetType(LanguageFileTests).Assembly.CodeBase).LocalPath), "..", "..", "..", "..", "src"))
        Dim lines() As String = File.ReadAllLines(Path.Combine(src, "QC.lng"))
        Assert.Equal("English#Deutsch", lines(0))
        Dim texts As New Dictionary(Of Integer, String())
        Dim last As Integer = -1
        For Each l As String In lines.Skip(1)
            ' Blank lines and lines starting with an apostrophe are skipped and do not count for
            ' the ordering check.
            If l.Trim() = "" OrElse l.Trim().StartsWith("'") Then Continue For
            Dim s() As String = l.Split("#"c)
            ' Indexes must strictly ascend, so a repeated index also fails; last starts at -1, so
            ' index 0 passes.
            Assert.True(CInt(s(0)) > last, "not ascending: " & l)
            last = CInt(s(0))
            texts(last) = s
        Next
        ' Range(32, 67) covers 32..98, Range(363, 11) covers 363..373, and Range(498, 10) covers
        ' 498..507.
        Dim need As New HashSet(Of Integer)(Enumerable.Range(32, 67).Concat(Enumerable.Range(363, 11)).Concat(Enumerable.Range(498, 10)))
        For Each f As String In Directory.GetFiles(src, "*.vb", SearchOption.AllDirectories)
            ' The lookbehind rejects a q( preceded by a word character or a dot, so "seq(2)" and
            ' "x.q(5)" are not matched; IgnoreCase makes "Q(5)" count.
            For Each m As Match In Regex.Matches(File.ReadAllText(f), "(?<![\w.])q\((\d+)\)", RegexOptions.IgnoreCase)
                need.Add(CInt(m.Groups(1).Value))
            Next
        Next
        For Each n As Integer In need
            ' Exactly three fields are required, so a text with an extra # fails as well.
            Assert.True(texts.ContainsKey(n) AndAlso texts(n).Length = 3 AndAlso texts(n)(1) <> "" AndAlso texts(n)(2) <> "", "no texts for q(" & n & ")")
        Next
    End Sub
End Class
