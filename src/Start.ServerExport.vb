Imports System.Data.OleDb
Imports System.Math

Namespace QC3x
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Finds the next number in nstr starting at the 1-based position npos, moving npos to its
    ''' first character and setting nlen to its length, or setting fail when nstr is empty or no
    ''' number remains. For example, with nstr "ab-1,234.5x", npos 1, Thou "," and Dec ".", npos
    ''' ends at 3 and nlen at 8, covering "-1,234.5".
    ''' </summary>
    Private Sub nextnumber(ByVal nstr As String, ByRef npos As Long, ByRef nlen As Long, ByRef fail As Boolean, ByVal Thou As String, ByVal Dec As String)
        fail = False : If nstr = "" Then fail = True : Exit Sub
        Do
            ' A minus sign only counts as the start of a number when a digit follows it, so a lone
            ' "-" is skipped.
            If (Asc(Mid(nstr, npos, 1)) >= &H30 And Asc(Mid(nstr, npos, 1)) <= &H39) OrElse (npos < Len(nstr) AndAlso Asc(Mid(nstr, npos, 1)) = &H2D AndAlso Asc(Mid(nstr, npos + 1, 1)) >= &H30 AndAlso Asc(Mid(nstr, npos + 1, 1)) <= &H39) Then Exit Do
            npos = npos + 1 : If npos > Len(nstr) Then fail = True : Exit Sub
        Loop
        nlen = 0 : If (Asc(Mid(nstr, npos, 1)) <> &H2D) AndAlso (Asc(Mid(nstr, npos, 1)) < &H30 Or Asc(Mid(nstr, npos, 1)) > &H39) Then fail = True : Exit Sub
        ' Only the first character of Thou and Dec is used as a separator. A minus is accepted
        ' only as the first character, so "1-2" stops after "1".
        Do While npos + nlen <= Len(nstr) AndAlso (
            (Asc(Mid(nstr, npos + nlen, 1)) >= &H30 And Asc(Mid(nstr, npos + nlen, 1)) <= &H39) OrElse
            (Mid(nstr, npos + nlen, 1) = Mid(Thou, 1, 1)) OrElse (Mid(nstr, npos + nlen, 1) = Mid(Dec, 1, 1)) OrElse
            (Mid(nstr, npos + nlen, 1) = "-" And nlen = 0))
            nlen = nlen + 1
        Loop
    End Sub
    Private Sub BarButtonItem34_ItemClick_1(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem34.ItemClick
        ' DataExport    Serverdef >  NACH SAVE
        Dim f, b, s As String, a As Integer
        ' With Resume Next nothing here throws, so failures show only through Err.Number at the
        ' checks after FileOpen and FileClose.
        On Error Resume Next
        SaveFileDialog1.FileName = "server.txt"
        Err.Clear()
        SaveFileDialog1.Filter = "QC Serverdefinition (*.txt)|*.txt"
        ' Cancelling the dialog leaves without writing or logging anything.
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        f = SaveFileDialog1.FileName
        Err.Clear()
        Dim fn = FreeFile()
        FileOpen(fn, f, OpenMode.Output)
        ' Error 53 is tolerated here and at the close, so only other error codes go to the failure
        ' log.
        If Err.Number <> 0 And
            Err.Number <> 53 Then
            b = Err.Description & " , " & f : GoTo Exited
        End If
        With QCDataSet.Servers
            Dim b1 As QCDataSet.ServersRow
            For a = 0 To .Rows.Count - 1
                b1 = .Item(a)
                ' Each server row becomes one line: the ZID between colons, then every field
                ' followed by "||", ending with "__". The field order is the file layout, so
                ' moving any field shifts every later one.
                s = ":" & b1.ZID & ":"
                s = s & b1.Name + "||"
                s = s & b1.URL + "||"
                s = s & b1.Comment + "||"
                s = s & b1.Thousand + "||"
                s = s & b1._Decimal + "||"
                ' This position is always written as "0", whatever the row holds.
                s = s & "0" + "||"
                s = s & CInt(b1.conv).ToString + "||"

                ' From here, groups of six fields (String1 to String4, Html, Number) repeat in a
                ' fixed order: the unprefixed set, then dd, dm, dy, th, tm, Vol, Open, Close, High
                ' and Low.
                s = s & b1.String1 & "||"
                s = s & b1.String2 & "||"
                s = s & b1.String3 & "||"
                s = s & b1.String4 & "||"
                s = s & b1.Html & "||"
                s = s & b1.Number & "||"

                s = s & b1.dd_String1 & "||"
                s = s & b1.dd_String2 & "||"
                s = s & b1.dd_String3 & "||"
                s = s & b1.dd_String4 & "||"
                s = s & b1.dd_Html & "||"
                s = s & b1.dd_Number & "||"

                s = s & b1.dm_String1 & "||"
                s = s & b1.dm_String2 & "||"
                s = s & b1.dm_String3 & "||"
                s = s & b1.dm_String4 & "||"
                s = s & b1.dm_Html & "||"
                s = s & b1.dm_Number & "||"

                s = s & b1.dy_String1 & "||"
                s = s & b1.dy_String2 & "||"
                s = s & b1.dy_String3 & "||"
                s = s & b1.dy_String4 & "||"
                s = s & b1.dy_Html & "||"
                s = s & b1.dy_Number & "||"

                s = s & b1.th_String1 & "||"
                s = s & b1.th_String2 & "||"
                s = s & b1.th_String3 & "||"
                s = s & b1.th_String4 & "||"
                s = s & b1.th_Html & "||"
                s = s & b1.th_Number & "||"

                s = s & b1.tm_String1 & "||"
                s = s & b1.tm_String2 & "||"
                s = s & b1.tm_String3 & "||"
                s = s & b1.tm_String4 & "||"
                s = s & b1.tm_Html & "||"
                s = s & b1.tm_Number & "||"

                s = s & b1.Vol_String1 & "||"
                s = s & b1.Vol_String2 & "||"
                s = s & b1.Vol_String3 & "||"
                s = s & b1.Vol_String4 & "||"
                s = s & b1.Vol_Html & "||"
                s = s & b1.Vol_Number & "||"

                s = s & b1.Open_String1 & "||"
                s = s & b1.Open_String2 & "||"
                s = s & b1.Open_String3 & "||"
                s = s & b1.Open_String4 & "||"
                s = s & b1.Open_Html & "||"
                s = s & b1.Open_Number & "||"

                s = s & b1.Close_String1 & "||"
                s = s & b1.Close_String2 & "||"
                s = s & b1.Close_String3 & "||"
                s = s & b1.Close_String4 & "||"
                s = s & b1.Close_Html & "||"
                s = s & b1.Close_Number & "||"

                s = s & b1.High_String1 & "||"
                s = s & b1.High_String2 & "||"
                s = s & b1.High_String3 & "||"
                s = s & b1.High_String4 & "||"
                s = s & b1.High_Html & "||"
                s = s & b1.High_Number & "||"

                s = s & b1.Low_String1 & "||"
                s = s & b1.Low_String2 & "||"
                s = s & b1.Low_String3 & "||"
                s = s & b1.Low_String4 & "||"
                s = s & b1.Low_Html & "||"
                s = s & b1.Low_Number & "||"

                ' The closing "__" follows the last field's "||".
                s = s & "__"

                PrintLine(fn, s) ' write line
            Next
        End With
        ' Err is never cleared inside the loop, so an error raised while building or writing any
        ' row is also caught by this check. FileClose with no argument closes every file opened
        ' through FileOpen.
        FileClose() : If Err.Number <> 0 And Err.Number <> 53 Then b = Err.Description & ". " & f : GoTo Exited
        ' On success the result is shown and message 323 is logged. Otherwise message 324 is
        ' logged with the error text and the file path.
        ResultClick()
        Log(q(323))
        Exit Sub
Exited: : LogErr(q(324) & " - " & b)
    End Sub


End Class
End Namespace
