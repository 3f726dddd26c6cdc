Imports System.IO

'Form1 をプログラムと同じように表示し、メニューとボタンで操作して結果を確かめます。
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random temporary folder, and Dispose deletes it recursively,
    ''' so tests never see one another's files.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly csv As String = Path.Combine(dir, "cd.csv")
    Private ReadOnly f As New Form1

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The three bitmaps give a square, a wide and a small image, and the text file named
        ' bad.png cannot be read as an image; the rows below point at them with relative .\ paths.
        Using b As New Bitmap(40, 40) : b.Save(Path.Combine(dir, "square.png")) : End Using
        Using b As New Bitmap(300, 200) : b.Save(Path.Combine(dir, "wide.png")) : End Using
        Using b As New Bitmap(100, 50) : b.Save(Path.Combine(dir, "small.png")) : End Using
        File.WriteAllText(Path.Combine(dir, "bad.png"), "not an image")
        ' Row B's quoted title holds a CRLF and has no list column, and row C stops at a width of
        ' 999. These cover multi-line fields, short rows and a width override.
        WriteCsv("CDタイトル,アーティスト,,発売日,ASIN,画像,,,幅,,,EAN,楽曲リスト",
                 "Title A,Artist A,,2001/01/01,B000000001,.\square.png,,,0,,,4900000000001," & Path.Combine(dir, "a.txt"),
                 """Title" & vbCrLf & "B"",Artist B,,2002/02/02,B000000002,.\none.png,,,0,,,4900000000002",
                 "Title C,Artist C,,2003/03/03,B000000003,.\wide.png,,,999",
                 "Title D,Artist D,,2004/04/04,B000000004,.\small.png,,,0",
                 "Title E,Artist E,,2005/05/05,B000000005,.\bad.png,,,0")
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        Directory.Delete(dir, True)
    End Sub

    Private Sub WriteCsv(ParamArray lines As String())
        ' The trailing CRLF ends the last row as well.
        File.WriteAllText(csv, String.Join(vbCrLf, lines) & vbCrLf, Text.Encoding.GetEncoding("Shift_JIS"))
    End Sub

    '開くダイアログで選んだのと同じく ipath を設定して読み込みます。
    Private Sub Open()
        ' ipath is private, so it is set by reflection; renaming that field in Form1 breaks every
        ' test that opens the file.
        GetType(Form1).GetField("ipath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, csv)
        f.csvload()
    End Sub

    Private Function Thumb(row As Integer) As Image
        ' Column 0 is the image column; a missing or unreadable image leaves its value as Nothing.
        Return f.cdd.Rows(row).Cells(0).Value
    End Function

    <Fact>
    Public Sub StartShowsEmptyGridAndFitsHeight()
        Assert.Equal("Ready...", f.Label1.Text)
        Assert.False(f.Reload.Enabled)
        Assert.Equal(0, f.cdd.RowCount)
        Assert.Equal({"", "タイトル", "アーティスト", "発売日", "ASIN", "EAN", "楽曲リスト"},
                     f.cdd.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        ' With the default 128 size checked, the form is tall enough for the toolbar, the header
        ' and at least three full rows.
        Assert.True(f.ClientSize.Height > f.ToolStrip1.Height + f.cdd.ColumnHeadersHeight + 3 * 128)
    End Sub

    <Fact>
    Public Sub OpenFillsGridFromCsv()
        Open()
        Assert.Equal(5, f.cdd.RowCount)
        Assert.Equal({"Title A", "Artist A", "2001/01/01", "B000000001", "4900000000001", "開く"},
                     f.cdd.Rows(0).Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) c.Value))
        Assert.Equal("Title" & vbCrLf & "B", f.cdd.Rows(1).Cells(1).Value)
        Assert.Equal("4900000000002", f.cdd.Rows(1).Cells(5).Value)
        Assert.NotNull(Thumb(0))
        Assert.Null(Thumb(1))
        Assert.Null(Thumb(4))
        Assert.Equal("", f.cdd.Rows(1).Cells(6).Value)
        Assert.Null(f.cdd.Rows(2).Cells(6).Value)
        ' Expected lines are one leading empty line and then one line per row in file order.
        Assert.Equal({"", Path.Combine(dir, "a.txt"), "*", "*", "*", "*"}, f.LiList.Lines)
        Assert.Equal("合計  5件のCD情報が見つかりました。", f.Label1.Text)
        Assert.True(f.Reload.Enabled)
    End Sub

    <Fact>
    Public Sub SizeMenuSetsThumbnailsAndRows()
        f.t64.PerformClick()
        Assert.True(f.t64.Checked)
        Assert.False(f.t128.Checked)
        Open()
        ' Row C has 999 in its width column, so only the height limits it and 300x200 scaled by
        ' 64/200 becomes 96x64. The others use 0 and fit a 64 square, so 100x50 becomes 64x32.
        Assert.Equal(64, f.cdd.Rows(0).Height)
        Assert.Equal(New Size(64, 64), Thumb(0).Size)
        Assert.Equal(New Size(96, 64), Thumb(2).Size)
        Assert.Equal(New Size(64, 32), Thumb(3).Size)
        f.t16.PerformClick()
        Assert.True(f.Reload.Enabled)
        ' Changing the size menu takes effect on the thumbnails through Reload, which reads the
        ' file again.
        f.Reload.PerformClick()
        Assert.Equal(New Size(16, 16), Thumb(0).Size)
        Assert.Equal(New Size(100, 50), Thumb(3).Size)
    End Sub

    <Fact>
    Public Sub HideImagesShowsIconOnly()
        f.ntumb.PerformClick()
        Assert.True(f.ntumb.Checked)
        Open()
        Assert.Null(Thumb(0))
        ' With images hidden, rows keep only the 16-pixel icon height.
        Assert.Equal(16, f.cdd.Rows(0).Height)
    End Sub

    <Fact>
    Public Sub NoEnlargeSetsLayout()
        Open()
        ' nost starts checked, which gives Normal layout. One click unchecks it, and the next Open
        ' gives Zoom.
        Assert.Equal(DataGridViewImageCellLayout.Normal, f.jct.ImageLayout)
        f.nost.PerformClick()
        Assert.False(f.nost.Checked)
        Open()
        Assert.Equal(DataGridViewImageCellLayout.Zoom, f.jct.ImageLayout)
    End Sub

    <Fact>
    Public Sub FitCellsSharesWidth()
        f.Width = 1000
        ' At precision 1 the title and artist columns split the width about 63 to 37, a ratio near
        ' 1.70.
        Assert.Equal(63 / 37, f.cdt.Width / f.cda.Width, 1)
        Dim before = f.cdt.Width
        f.autocell.PerformClick()
        Assert.False(f.autocell.Checked)
        f.Width = 1200
        ' With autocell unchecked, resizing the form leaves the column widths as they were.
        Assert.Equal(before, f.cdt.Width)
    End Sub

    <Fact>
    Public Sub ReloadReadsFileAgain()
        Open()
        ' The new file has only a header and one row, so Reload must replace the earlier five
        ' rows, not add to them.
        WriteCsv("CDタイトル", "Only,One,,2005/05/05,B000000005,,,,0")
        f.Reload.PerformClick()
        Assert.Equal(1, f.cdd.RowCount)
        Assert.Equal("Only", f.cdd.Rows(0).Cells(1).Value)
    End Sub
End Class
