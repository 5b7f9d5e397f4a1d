''' <summary>
''' One test a job of the score sheet, run through Form3 and its reset window as the program joins
''' them. Each test works in a folder of its own, where the sheet looks for data.txt.
''' </summary>
Public Class SheetTests

    ''' <summary>
    ''' The random name gives each test its own folder, and xUnit builds a new instance for each
    ''' test.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The sheet looks for data.txt by a relative path, so making this folder current keeps
        ' each test's file apart.
        Directory.SetCurrentDirectory(folder)
    End Sub

    ''' <summary>
    ''' Saved scores with counts for word 23 (3 asked, 2 correct; recently 4 asked, 1 correct) and
    ''' word 2000 (120 asked, 40 correct; recently 8 asked, 3 correct), zeros elsewhere.
    ''' </summary>
    Private Shared Function Scores() As String
        ' Each word takes 10 digits (3 asked, 3 correct, 2 recently asked, 2 recently correct).
        ' The 220 zeros cover words 1 to 22, the 19760 zeros cover words 24 to 1999, and the total
        ' is 20000.
        Return StrDup(220, "0") & "0030020401" & StrDup(19760, "0") & "1200400803"
    End Function

    Private Shared Function Cells(ByVal row As DataGridViewRow) As String()
        ' CStr turns an empty cell into "", which is why the chapter column reads "" after the
        ' first row.
        Return row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()
    End Function

    <Fact>
    Public Sub OpeningShowsEveryWordWithItsCountsAndRates()
        こうえいたん.My.Settings.datstring = Scores()
        Using sheet As New こうえいたん.Form3()
            sheet.Show()
            Dim rows = sheet.DataGridView1.Rows
            ' The grid's placeholder row for new entries is not counted.
            Assert.Equal(2000, rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            Assert.Equal({"第１章", "1", "sight", "0", "0", "-", "0", "0", "-"}, Cells(rows(0)))
            Assert.Equal({"", "2", "intervene", "0", "0", "-", "0", "0", "-"}, Cells(rows(1)))
            ' Rates are cut, not rounded (2/3 shows 66.6%). A whole rate has no decimal (25%), and
            ' a word never asked shows "-".
            Assert.Equal({"", "23", "afford", "3", "2", "66.6%", "4", "1", "25%"}, Cells(rows(22)))
            Assert.Equal({"", "2000", "inflict", "120", "40", "33.3%", "8", "3", "37.5%"}, Cells(rows(1999)))
        End Using
    End Sub

    <Fact>
    Public Sub DataFileIsMadeWhenMissingAndLeftWhenPresent()
        Dim data = Path.Combine(folder, "data.txt")
        Using sheet As New こうえいたん.Form3()
            sheet.Show()
        End Using
        ' One line per word, each ended by a carriage return alone.
        Assert.Equal(String.Concat(Enumerable.Repeat("0,0,0,0" & vbCr, 2000)), File.ReadAllText(data))
        Dim kept As Byte() = {49, 44, 50, 13}
        File.WriteAllBytes(data, kept)
        Using sheet As New こうえいたん.Form3()
            sheet.Show()
        End Using
        Assert.Equal(kept, File.ReadAllBytes(data))
    End Sub

    <Fact>
    Public Sub ErasingSetsTheSavedScoresToZero()
        こうえいたん.My.Settings.datstring = Scores()
        こうえいたん.My.Settings.Save()
        Using sheet As New こうえいたん.Form3()
            sheet.Show()
            sheet.Button1.PerformClick()
            ' This is the default instance, the same window the sheet's button shows.
            Dim reset = こうえいたん.My.MyProject.Forms.Form4
            Assert.True(reset.Visible)
            reset.Button1.PerformClick()
            Assert.False(reset.Visible)
        End Using
        ' The value is checked in memory, then again after Reload, which proves it was saved.
        Assert.Equal(StrDup(20000, "0"), こうえいたん.My.Settings.datstring)
        こうえいたん.My.Settings.Reload()
        Assert.Equal(StrDup(20000, "0"), こうえいたん.My.Settings.datstring)
    End Sub

    <Fact>
    Public Sub ClosingHidesBothWindowsAndEndsTheProgram()
        Dim sheet = こうえいたん.My.MyProject.Forms.Form3
        ' Shown fires inside ShowDialog, so the clicks run while Main waits. Closing lets
        ' ShowDialog return instead of blocking the test.
        AddHandler sheet.Shown, Sub()
                                    sheet.Button1.PerformClick()
                                    sheet.Button2.PerformClick()
                                End Sub
        こうえいたん.Module1.Main()
        Assert.False(sheet.Visible)
        Assert.False(こうえいたん.My.MyProject.Forms.Form4.Visible)
    End Sub

End Class
