' Loads the user-interface texts for the selected language from a '#'-separated text file and
' applies them to the main Start form. Set_Language reads the header line to learn which languages
' exist and checks Config.Language against that list. It then fills the shared q string table line
' by line. Finally it copies q entries into bar items, dock panels, check boxes and grid column
' headers, so the table must be loaded before any caption is set. On Error Resume Next is in force
' throughout, so a bad line or a failing assignment skips only that statement instead of ending
' the sub.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks

Namespace QC3x
Partial Module Subs
    ''' <summary>
    ''' Needs file_Lng to name the language file and Config.Language to hold a zero-based language
    ''' column. It may rewrite and save Config.Language when that column is out of range.
    ''' </summary>
    Sub Set_Language()
        ' ErrStr starts with any description left in Err by earlier code, but it is only shown
        ' after being replaced when the open fails.
        Dim ErrStr As String = Err.Description
        Dim X As Short
        Dim s() As String
        Dim value As String
        Dim i As Integer

        ' From here on a failing statement is skipped and execution continues with the next one,
        ' which is why the Err.Number check right after FileOpen is the only explicit error
        ' handling.
        On Error Resume Next
        ' FreeFile returns a file number not currently in use, so this open does not collide with
        ' other files held open by FileOpen.
        X = FreeFile()
        FileOpen(X, file_Lng, OpenMode.Input)
        ' Any open error, including error 53 for a missing file, shows the message and skips
        ' the Else branch.
        If Err.Number <> 0 Then
            ErrStr = Err.Description & ". Please check language file name: " & file_Lng
            MsgBox(ErrStr)
        Else

            ' The first line lists the language names separated by '#', in the same order as the
            ' text columns on every later line; "English#Deutsch" gives s(0) = "English" and s(1)
            ' = "Deutsch".
            value = LineInput(X)
            s = Split(value, "#")
            ' The language count is the number of fields, so two names give UBound 1 and c = 2.
            Dim c As Short = UBound(s) + 1
            Log(c & " Languages")

            ' With two languages (UBound 1), a stored Language of 2 or more falls back to 0, the
            ' first language. The message uses q(9) from whatever table is loaded at this moment.
            ' The corrected value is saved so the reset is not repeated on the next start.
            If Config.Language > UBound(s) Then
                Config.Language = 0
                MsgBox(q(9) & " (Reset) " & s(0))
                save_Configfile()
            End If

            ' Shows the first three letters of the chosen language name, so "Deutsch" becomes
            ' "Deu".
            Start.BarButtonItem7.Caption = Mid(s(Config.Language), 1, 3)
            ' Only the exact name "Deutsch" passes de-DE to deflang; every other language name
            ' gets en-UK.
            If s(Config.Language) = "Deutsch" Then
                deflang("de-DE")
            Else
                deflang("en-UK")
            End If

            ' Each remaining line has the form key#text0#text1…, where key is the numeric index
            ' into q and text column n belongs to language n. That is why the text is read from
            ' field Config.Language + 1.
            Do Until EOF(X)
                value = LineInput(X)
                ' Blank lines are skipped, and so are lines whose first non-space character is an
                ' apostrophe, which lets the file hold remark lines.
                If Trim(value) <> "" And Mid(Trim(value), 1, 1) <> "'" Then
                    s = Split(value, "#")
                    ' With Language = 1, the line "16#Total#Summe" stores "Summe" in q(16), and a
                    ' later line with the same key overwrites an earlier one. A line with a
                    ' non-numeric key, or with too few columns, raises an error that On Error
                    ' Resume Next swallows, so that q entry keeps its previous text.
                    q(CShort(s(0))) = s(Config.Language + 1)
                End If
                ' Lets the form process pending messages while a long file is read, keeping the
                ' window responsive.
                Application.DoEvents()
            Loop
            ' Chart set-up runs only after q is filled. ValueChart is redrawn only once Loaded is
            ' set, using the three diagram flags from the config.
            Start.Init_Chart2()

            If Loaded = True Then
                Start.ValueChart(Config.Diagram_value, Config.Diagram_invest, Config.Diagram_profit)
            End If

            ' From here on every control text comes from q by a fixed index, so these indexes must
            ' match the keys in the language file; a key missing from the file leaves whatever q
            ' held before.
            Start.NewsPanel.Text = q(488)
            Start.DockPanel2.Text = q(315)
            Start.DockPanel1.Text = q(508)
            Start.BarSubItem1.Caption = q(0)
            Start.BarSubItem2.Caption = q(2)
            Start.BarSubItem3.Caption = q(3)
            Start.BarSubItem4.Caption = q(34)
            Start.BarStaticItem2.Caption = q(8)
            Start.Bar1.Text = q(14)
            Start.Bar2.Text = q(15)
            ' The footer summary format of the "Item" column also comes from the table, so q(16)
            ' is used as a display format string, not only as plain text.
            Start.GridView1.Columns("Item").SummaryItem.DisplayFormat = q(16)
            Start.BarSubItem5.Caption = q(151)
            Start.BarSubItem6.Caption = q(157)
            Start.BarSubItem7.Caption = q(321)
            Start.BarSubItem8.Caption = q(348)
            Start.BarSubItem9.Caption = q(387)
            ' Most bar items get the same entry as caption, description and hint, so the tooltip
            ' repeats the label.
            Start.BarButtonItem4.Description = q(19)
            Start.BarButtonItem4.Caption = q(19)
            Start.BarButtonItem4.Hint = q(19)
            Start.BarButtonItem8.Caption = q(1)
            Start.BarButtonItem8.Description = q(1)
            Start.BarButtonItem8.Hint = q(1)
            Start.BarButtonItem9.Caption = q(4)
            Start.BarButtonItem9.Description = q(4)
            Start.BarButtonItem9.Hint = q(4)
            Start.BarButtonItem10.Caption = q(5)
            Start.BarButtonItem10.Description = q(5)
            Start.BarButtonItem10.Hint = q(5)
            Start.BarButtonItem11.Caption = q(6)
            Start.BarButtonItem11.Description = q(6)
            Start.BarButtonItem11.Hint = q(6)
            Start.BarButtonItem12.Description = q(152)
            Start.BarButtonItem12.Caption = q(152)
            Start.BarButtonItem12.Hint = q(152)
            Start.BarButtonItem13.Description = q(270)
            Start.BarButtonItem13.Caption = q(270)
            Start.BarButtonItem13.Hint = q(270)
            Start.BarButtonItem14.Description = q(153)
            Start.BarButtonItem14.Caption = q(153)
            Start.BarButtonItem14.Hint = q(153)
            Start.BarButtonItem15.Description = q(154)
            Start.BarButtonItem15.Caption = q(154)
            Start.BarButtonItem15.Hint = q(154)
            ' Composite texts join two entries with a space; q(157) and q(34) together label
            ' BarButtonItem17, and q(157) with q(348) labels BarButtonItem18.
            Start.BarButtonItem17.Description = q(157) & " " & q(34)
            Start.BarButtonItem17.Caption = q(157) & " " & q(34)
            Start.BarButtonItem17.Hint = q(157) & " " & q(34)
            Start.BarButtonItem18.Description = q(157) & " " & q(348)
            Start.BarButtonItem18.Caption = q(157) & " " & q(348)
            Start.BarButtonItem18.Hint = q(157) & " " & q(348)
            Start.BarButtonItem20.Description = q(173)
            Start.BarButtonItem20.Caption = q(173)
            Start.BarButtonItem20.Hint = q(173)
            Start.BarButtonItem22.Description = q(7)
            Start.BarButtonItem22.Caption = q(7)
            Start.BarButtonItem22.Hint = q(7)

            Start.BarButtonItem23.Description = q(269)
            Start.BarButtonItem23.Caption = q(269)
            Start.BarButtonItem23.Hint = q(269)

            Start.BarButtonItem24.Description = q(266)
            Start.BarButtonItem24.Caption = q(266)
            Start.BarButtonItem24.Hint = q(266)

            Start.BarButtonItem28.Description = q(267)
            Start.BarButtonItem28.Caption = q(267)
            Start.BarButtonItem28.Hint = q(267)

            Start.BarButtonItem25.Description = q(264)
            Start.BarButtonItem25.Caption = q(264)
            Start.BarButtonItem25.Hint = q(264)

            Start.BarButtonItem29.Description = q(265)
            Start.BarButtonItem29.Caption = q(265)
            Start.BarButtonItem29.Hint = q(265)

            Start.BarCheckItem1.Description = q(268)
            Start.BarCheckItem1.Caption = q(268)
            Start.BarCheckItem1.Hint = q(268)

            Start.BarButtonItem31.Caption = q(317)
            Start.BarButtonItem31.Description = q(317)
            Start.BarButtonItem31.Hint = q(317)
            Start.BarButtonItem32.Caption = q(318)
            Start.BarButtonItem32.Description = q(318)
            Start.BarButtonItem32.Hint = q(318)
            Start.BarButtonItem33.Caption = q(319)
            Start.BarButtonItem33.Description = q(319)
            Start.BarButtonItem33.Hint = q(319)
            Start.BarButtonItem34.Caption = q(322)
            Start.BarButtonItem34.Description = q(322)
            Start.BarButtonItem34.Hint = q(322)

            Start.BarButtonItem36.Caption = q(349)
            Start.BarButtonItem36.Description = q(349)
            Start.BarButtonItem36.Hint = q(349)
            Start.BarButtonItem38.Caption = q(349)
            Start.BarButtonItem38.Description = q(349)
            Start.BarButtonItem38.Hint = q(349)
            Start.BarButtonItem39.Caption = q(351)
            Start.BarButtonItem39.Description = q(351)
            Start.BarButtonItem39.Hint = q(351)

            Start.BarButtonItem40.Caption = q(357)
            Start.BarButtonItem40.Description = q(357)
            Start.BarButtonItem40.Hint = q(357)
            Start.BarButtonItem41.Caption = q(358)
            Start.BarButtonItem41.Description = q(358)
            Start.BarButtonItem41.Hint = q(358)
            Start.BarButtonItem42.Caption = q(315)
            Start.BarButtonItem42.Description = q(315)
            Start.BarButtonItem42.Hint = q(315)

            Start.BarButtonItem43.Caption = q(381)
            Start.BarButtonItem43.Description = q(381)
            Start.BarButtonItem43.Hint = q(381)
            Start.BarButtonItem44.Caption = q(382)
            Start.BarButtonItem44.Description = q(382)
            Start.BarButtonItem44.Hint = q(382)

            Start.BarButtonItem58.Caption = q(588)
            Start.BarButtonItem58.Description = q(588)
            Start.BarButtonItem58.Hint = q(588)


            Start.BarButtonItem59.Caption = q(597)
            Start.BarButtonItem59.Description = q(597)
            Start.BarButtonItem59.Hint = q(597)

            Start.BarButtonItem60.Caption = q(598)
            Start.BarButtonItem60.Description = q(598)
            Start.BarButtonItem60.Hint = q(598)

            ' These two items take one entry for the caption and the next entry for description
            ' and hint, so their tooltip differs from the label.
            Start.BarButtonItem45.Caption = q(383)
            Start.BarButtonItem45.Description = q(384)
            Start.BarButtonItem45.Hint = q(384)
            Start.BarButtonItem46.Caption = q(398)
            Start.BarButtonItem46.Description = q(399)
            Start.BarButtonItem46.Hint = q(399)
            Start.BarButtonItem48.Caption = q(406)
            Start.BarButtonItem48.Description = q(406)
            Start.BarButtonItem48.Hint = q(406)
            Start.BarButtonItem49.Caption = q(416)
            Start.BarButtonItem49.Description = q(416)
            Start.BarButtonItem49.Hint = q(416)
            Start.BarButtonItem51.Caption = q(437)
            Start.BarButtonItem51.Description = q(437)
            Start.BarButtonItem51.Hint = q(437)
            Start.BarButtonItem53.Caption = q(458)
            Start.BarButtonItem53.Description = q(458)
            Start.BarButtonItem53.Hint = q(458)
            Start.BarButtonItem55.Caption = q(484)
            Start.BarButtonItem55.Description = q(484)
            Start.BarButtonItem55.Hint = q(484)

            Start.BarButtonItem56.Caption = q(553)
            Start.BarButtonItem56.Description = q(553)
            Start.BarButtonItem56.Hint = q(553)
            Start.BarButtonItem57.Caption = q(581)
            Start.BarButtonItem57.Description = q(581)
            Start.BarButtonItem57.Hint = q(581)
            Start.BarButtonItem2.Caption = q(606)
            Start.BarButtonItem2.Description = q(606)
            Start.BarButtonItem2.Hint = q(606)

            Start.BarEditItem1.Caption = q(544)
            Start.BarEditItem1.Description = q(544)
            Start.BarEditItem1.Hint = q(544)
            Start.BarEditItem2.Caption = q(545)
            Start.BarEditItem2.Description = q(545)
            Start.BarEditItem2.Hint = q(545)
            ' Some items receive only a caption here; their description and hint stay as they were
            ' set elsewhere.
            Start.BarEditItem3.Caption = q(337)
            Start.BarEditItem7.Caption = q(338)

            Start.BarCheckItem12.Caption = q(680)
            Start.BarCheckItem13.Caption = q(681)
            Start.BarCheckItem14.Caption = q(682)

            Start.BarSubItem16.Caption = q(640)

            Start.BarToggleSwitchItem1.Caption = q(493)
            Start.BarToggleSwitchItem2.Caption = q(586)
            Start.BarToggleSwitchItem4.Caption = q(641)


            Start.BarToggleSwitchItem15.Caption = q(571)

            Start.BarSubItem12.Caption = q(663)  ' Indikatoren
            Start.BarSubItem13.Caption = q(376)  ' Bollinger 2 Lines
            Start.BarSubItem14.Caption = q(377)  ' Bollinger 4 Lines

            ' The moving-average captions append the configured day count directly to q(378) with
            ' no space, while the envelope, Bollinger and channel items below insert a space
            ' before the number.
            Start.BarToggleSwitchItem3.Caption = q(378) & Config.Chart_MA5_Days
            Start.BarToggleSwitchItem5.Caption = q(378) & Config.Chart_MA38_Days
            Start.BarToggleSwitchItem6.Caption = q(378) & Config.Chart_MA90_Days
            Start.BarToggleSwitchItem7.Caption = q(378) & Config.Chart_MA200_Days
            Start.BarToggleSwitchItem8.Caption = q(573) & " " & Config.Chart_Envelope_Days
            Start.BarToggleSwitchItem9.Caption = q(386) & " " & Config.Chart_BB_Days
            Start.BarToggleSwitchItem10.Caption = q(574) & " " & Config.Chart_MAchannel_Days
            Start.BarToggleSwitchItem11.Caption = q(313)
            ' Leading zeros as in 049, 059 and 060 are ordinary decimal literals in Visual Basic,
            ' so these read q(49), q(59) and q(60).
            Start.BarToggleSwitchItem12.Caption = q(049)

            Start.BarToggleSwitchItem13.Caption = q(059) & " " & q(060) '  NVT
            Start.BarToggleSwitchItem14.Caption = q(671) ' Momentum
            Start.BarToggleSwitchItem17.Caption = q(667) ' RSI

            Start.CheckValue.Text = q(497)
            Start.CheckValue.ToolTip = q(497)
            Start.CheckInvest.Text = q(509)
            Start.CheckInvest.ToolTip = q(509)
            Start.CheckProfit.Text = q(510)
            Start.CheckProfit.ToolTip = q(510)

            Start.BarButtonItem35.Caption = q(389)
            Start.BarButtonItem35.Description = q(389)
            Start.BarButtonItem35.Hint = q(389)

            Start.BarSubItem10.Caption = q(601)
            Start.BarSubItem10.Description = q(601)
            Start.BarSubItem10.Hint = q(601)

            Start.BarButtonItem61.Caption = q(602)
            Start.BarButtonItem61.Description = q(602)
            Start.BarButtonItem61.Hint = q(602)

            Start.BarButtonItem62.Caption = q(603)
            Start.BarButtonItem62.Description = q(603)
            Start.BarButtonItem62.Hint = q(603)

            ' The group-by hints put q(644) in front of each group-name entry, so one shared
            ' prefix serves all grouping options.
            Start.BarCheckItem10.Caption = q(643) ' Group by Security-Type
            Start.BarCheckItem10.Hint = q(644) & " " & q(643) ' Group by Security-Type

            Start.BarCheckItem6.Hint = q(644) & " " & q(645) ' Group by Asset-Type
            Start.BarCheckItem7.Hint = q(644) & " " & q(646) ' Group by Bankaccount
            Start.BarCheckItem8.Hint = q(644) & " " & q(647) ' Group by Category
            Start.BarCheckItem9.Hint = q(644) & " " & q(648)

            Start.BarCheckItem3.Hint = q(649) ' Group by Quarter
            Start.BarCheckItem4.Hint = q(650) ' Group by Month
            Start.BarCheckItem5.Hint = q(651) ' Group by Year

            Start.BarToggleSwitchItem16.Caption = q(642)
            Start.BarSubItem15.Caption = q(652)
            Start.BarButtonItem3.Caption = q(653)
            Start.BarButtonItem5.Caption = q(654)
            Start.BarButtonItem6.Caption = q(655)
            Start.BarButtonItem66.Caption = q(656)
            Start.BarButtonItem67.Caption = q(657)
            Start.BarButtonItem68.Caption = q(658)
            Start.BarButtonItem69.Caption = q(659)
            Start.BarButtonItem70.Caption = q(660)
            Start.BarButtonItem71.Caption = q(661)
            Start.BarButtonItem72.Caption = q(662)


            ' Column headers are assigned by position: column i gets q(32 + i), so column 0 uses
            ' q(32), column 2 uses q(34) (the same text as BarSubItem4) and column 5 uses q(37).
            For i = 0 To Start.GridView1.Columns.Count - 1
                Start.GridView1.Columns(i).Caption = q(32 + i)
                Start.GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
            Next i
            ' The grid is redrawn after the headers change. The status item then shows q(12)
            ' followed by the current row count, such as q(12) and "25" for 25 rows.
            Start.GridControl1.Refresh()
            Start.GridView1.RefreshData()

            Start.BarStaticItem11.Caption = q(12) & CStr(Start.GridView1.RowCount)
            ' Column widths are refitted last so they suit the new, possibly longer, header texts.
            Start.GridView1.BestFitColumns()
        End If

        ' FileClose with no arguments closes every file opened with FileOpen, and it runs whether
        ' or not the open succeeded.
        FileClose()
    End Sub

End Module
End Namespace
