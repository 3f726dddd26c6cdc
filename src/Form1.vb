Imports Microsoft.VisualBasic.FileIO
Imports System.IO

''' <summary>
''' Loads a Shift_JIS CSV of CD records into the cdd grid, with optional cover thumbnails, and keeps
''' each record's song file path in LiList, one line per row, so a clicked row can find its file
''' through its Tag.
''' </summary>
Public Class Form1
    Dim opd As Short
    ''' <summary>
    ''' Thumbnail edge and row height in pixels. Load sets it to 128 and the size menu items change
    ''' it, but only csvload applies it to the grid.
    ''' </summary>
    Dim jsiz As Integer
    Dim c As String
    ''' <summary>
    ''' Path of the CSV chosen in Open. While it is empty, csvload does nothing and the option
    ''' handlers leave Reload alone.
    ''' </summary>
    Dim ipath As String

    Private Sub cdd_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles cdd.CellContentClick
        ' Header cells report index -1, so leaving here avoids indexing Rows(-1) or Columns(-1).
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            Exit Sub
        End If
        ' Clicking the image column opens a store page whose URL ends with the value in cell 4,
        ' which comes from field 4 of the record.
        If cdd.Columns(e.ColumnIndex).Name = "jct" Then
            Process.Start("http://www.amazon.co.jp/dp/" + cdd.Rows(e.RowIndex).Cells(4).Value)
        End If
        ' Cell 6 holds "開く" only when the record had a song path in field 12. The row's Tag is its
        ' 1-based record number. LiList text begins with a line feed, so Lines(0) is empty and
        ' Lines(n) is the entry appended for Tag n; for example, Tag 3 reads the third appended
        ' entry.
        If cdd.Columns(e.ColumnIndex).Name = "sl" And cdd.Rows(e.RowIndex).Cells(6).Value <> "" Then
            If File.Exists(LiList.Lines(cdd.Rows(e.RowIndex).Tag)) Then
                Process.Start(LiList.Lines(cdd.Rows(e.RowIndex).Tag))
            End If
            If Not File.Exists(LiList.Lines(cdd.Rows(e.RowIndex).Tag)) Then
                MsgBox("ファイルが見つかりませんでした。")
            End If
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' Sizes the window for 384 pixels of rows plus chrome. With a 128-pixel row template,
            ' 384/128 gives 3 rows of 129 pixels, or 387, to which the toolbar, grid header,
            ' caption, borders, label and 5 spare pixels are added.
            .Height = ToolStrip1.Height + cdd.ColumnHeadersHeight + (cdd.RowTemplate.Height + 1) * (384 / cdd.RowTemplate.Height) + SystemInformation.CaptionHeight + SystemInformation.BorderSize.Height * 2 + 5 + Label1.Height + SystemInformation.Border3DSize.Height * 2
        End With
        With cdd
            .Location = New Point(0, ToolStrip1.Height)
            .Rows.Clear()
            jsiz = 128
            jct.Width = 20
        End With
    End Sub
    '
    'ウィンドウサイズの変更を監視
    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim width As Integer
        cdd.Location = New Point(0, ToolStrip1.Height)
        ' Makes the grid fill the client area between the toolbar and the status strip.
        cdd.Size = New Size(ClientSize.Width, ClientSize.Height - ToolStrip1.Height - StatusStrip1.Height)
        If ipath <> "" Then
            Reload.Enabled = True
        End If
        If autocell.Checked = True Then
            ' This is the width left after the fixed columns, the scrollbar and one pixel per
            ' column, plus 2. It is split 63/37; for example, 1000 gives x = 10, so cdt is 630 and
            ' cda is 370.
            width = cdd.Width - cdo.Width - cdasin.Width - jct.Width - SystemInformation.VerticalScrollBarWidth - cdd.Columns.Count + 2
            'ウィンドウサイズが広がった際、セルサイズを調整する。
            Dim x As Double
            x = width / 100
            cdt.Width = x * 63
            cda.Width = x * 37
        End If
    End Sub

    Private Sub Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open.Click
        If op.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Clearing Reload first matters because the toggle at the end of csvload then leaves
            ' it enabled after an Open.
            Reload.Enabled = False
            ipath = op.FileName
            Call csvload()
        End If
    End Sub
    ''' <summary>
    ''' Passed to GetThumbnailImage as its required abort callback. Returning False never aborts.
    ''' </summary>
    Public Shared Function dummy() As Boolean
        Return False
    End Function
    '
    'csv読み込み処理
    Public Sub csvload()
        ' Reads the file twice. The first pass counts records to size the progress bar and
        ' pre-create rows. The second fills the cells, loads thumbnails and builds the song list.
        If ipath <> "" Then
            '処理中は実行できない状態をセット
            ToolStrip1.Enabled = False
            Label1.Text = "読み込んでいます..."
            pwt.Visible = True
            'プログレスバーなどの座標セット
            pwt.Location = New Point(ClientSize.Width / 2 - pwt.Width / 2, ClientSize.Height / 2 - pwt.Height / 2)
            Dim rowNumber As Long = 1
            Dim songFileList As String
            'サムネイル表示サイズの計算
            Dim linesize As Int16
            ' In no-thumbnail mode every row shows the 16-pixel placeholder, and covers are never
            ' read because of the check on ntumb below. The layout reserves 20 pixels of width.
            If ntumb.Checked = True Then
                jct.ImageLayout = DataGridViewImageCellLayout.Normal
                jct.Image = My.Resources.cd_16
                jct.Width = 16
                cdd.RowTemplate.Height = 16
                cdt.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
                cda.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
                linesize = 20
            Else
                If nost.Checked = False Then
                    jct.ImageLayout = DataGridViewImageCellLayout.Zoom
                End If
                If nost.Checked = True Then
                    jct.ImageLayout = DataGridViewImageCellLayout.Normal
                End If
                jct.Image = My.Resources.cd
                ' A size of 16 gets the same single-line text as no-thumbnail mode. Larger sizes
                ' wrap the text, since the rows are tall enough to hold it.
                If jsiz = 16 Then
                    linesize = 20
                    cdt.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
                    cda.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
                Else
                    linesize = jsiz
                    cdt.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    cda.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                End If
                jct.Width = jsiz
                cdd.RowTemplate.Height = jsiz
            End If
            'ウィンドウサイズ変更時にセルサイズ自動設定を実行
            If Me.autocell.Checked = True Then
                Dim width As Integer
                Dim x As Double
                ' This uses the same split as Form1_SizeChanged, but it subtracts linesize rather
                ' than the current jct width, and adds 1 rather than 2. At size 16 it reserves 20
                ' pixels for a 16-pixel column.
                width = cdd.Width - cdo.Width - cdasin.Width - linesize - SystemInformation.VerticalScrollBarWidth - cdd.Columns.Count + 1
                x = width / 100
                cdt.Width = x * 63
                cda.Width = x * 37
            End If
            ' Clearing the rows keeps a reload from adding rows after the old ones.
            cdd.Rows.Clear()
            Using MyReader As New FileIO.TextFieldParser(ipath, System.Text.Encoding.GetEncoding("Shift_JIS"))
                jct.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Me.Refresh()
                Label1.Text = "CSVファイルを解析しています。"
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                Me.Refresh()
                Dim recordCount As Long
                Dim addedRows As Long
                While Not MyReader.EndOfData
                    MyReader.ReadFields()
                    recordCount += 1
                End While
                'プログレスバーを表示
                rp.Maximum = recordCount
                rp.Visible = True
                MyReader.Close()
                Label1.Text = "初期化しています。"
                'CSVデータに合わせて行を生成する
                While addedRows < recordCount - 1
                    cdd.Rows.Add()
                    addedRows += 1
                End While
            End Using
            '楽曲ファイルリストを作成するためのWhileループ
            songFileList = "" 'songFileListを初期化
            ' A new parser starts the second pass at the top, because the first reader was closed.
            Using MyReader As New FileIO.TextFieldParser(ipath, System.Text.Encoding.GetEncoding("Shift_JIS"))
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                Dim currentField As String()
                Dim img As System.Drawing.Image
                Dim reimg As System.Drawing.Image
                Dim wid As Integer
                Dim hei As Integer
                Dim fs As System.IO.FileStream
                While Not MyReader.EndOfData
                    ' rowNumber advances only on data rows, so it never passes the Maximum set
                    ' from the record count.
                    rp.Value = rowNumber
                    'フィールドを読み込む
                    currentField = MyReader.ReadFields()
                    'cellは縦(めも)
                    If currentField(0) <> "CDタイトル" Then
                        Label1.Text = "読み込んでいます... " + currentField(0)
                        ' The Tag links the row to its line in LiList. Field 2 is not shown; cells
                        ' 1 to 4 take fields 0, 1, 3 and 4.
                        cdd.Rows(rowNumber - 1).Tag = rowNumber
                        cdd.Rows(rowNumber - 1).Cells(1).Value = currentField(0)
                        cdd.Rows(rowNumber - 1).Cells(2).Value = currentField(1)
                        cdd.Rows(rowNumber - 1).Cells(3).Value = currentField(3)
                        cdd.Rows(rowNumber - 1).Cells(4).Value = currentField(4)
                        ' A path such as ".\img\a.jpg" resolves against the CSV's folder.
                        ' Substring(1) keeps the backslash, so "C:\lib" becomes
                        ' "C:\lib\img\a.jpg".
                        If currentField(5).StartsWith(".\") Then
                            currentField(5) = System.IO.Path.GetDirectoryName(ipath) + currentField(5).Substring(1)
                        End If
                        ' When the file is missing or thumbnails are off, cell 0 stays unset and
                        ' the column's placeholder image shows.
                        If File.Exists(currentField(5)) And ntumb.Checked = False Then
                            fs = New System.IO.FileStream(currentField(5), FileMode.Open, FileAccess.Read)
                            'ファイルストリーム
                            Try
                                img = System.Drawing.Image.FromStream(fs)
                                wid = img.Width
                                hei = img.Height
                                ' Square images and images wider than jsiz but shorter than it are
                                ' scaled to width jsiz. At size 256, a 300x200 image becomes 256
                                ' by Int(170.67) = 170, and a 50x50 image is enlarged to 256x256.
                                If wid = hei Or (jsiz < wid And jsiz > hei) Then
                                    reimg = img.GetThumbnailImage(jsiz, Int(hei * (jsiz / wid)), AddressOf dummy, IntPtr.Zero)
                                ElseIf CDbl(currentField(8)) > jsiz Then
                                    reimg = img.GetThumbnailImage(Int(wid * (jsiz / hei)), jsiz, AddressOf dummy, IntPtr.Zero)
                                Else
                                    ' Copying into a new Bitmap keeps the pixels usable after the
                                    ' stream is closed in Finally.
                                    reimg = New System.Drawing.Bitmap(img)
                                End If
                                img.Dispose()
                            Catch ex As ArgumentException
                                '画像として読めないファイルはサムネイルなし
                                reimg = Nothing
                            Finally
                                fs.Close()
                            End Try
                            cdd.Rows(rowNumber - 1).Cells(0).Value = reimg
                        End If
                        ' Only records with more than 9 fields carry fields 11 and 12. Padding to
                        ' 13 elements fills the missing ones with Nothing, so index 12 is always
                        ' readable.
                        If currentField.Length > 9 Then
                            If currentField.Length < 13 Then
                                ReDim Preserve currentField(12)
                            End If
                            cdd.Rows(rowNumber - 1).Cells(5).Value = currentField(11)
                            ' VB string comparison treats Nothing as "", so this test and the next
                            ' one are complements. Exactly one of them appends a line.
                            If currentField(12) <> "" And currentField(12) <> Nothing Then
                                cdd.Rows(rowNumber - 1).Cells(6).Value = "開く"
                                songFileList = songFileList + vbLf + currentField(12)
                            End If
                            If currentField(12) = "" And currentField(12) = Nothing Then
                                cdd.Rows(rowNumber - 1).Cells(6).Value = ""
                                songFileList = songFileList + vbLf + "*"
                            End If
                        Else
                            ' The "*" placeholder keeps exactly one song-list line per data row,
                            ' so Lines(Tag) stays aligned with the rows.
                            songFileList = songFileList + vbLf + "*"
                        End If
                        rowNumber += 1
                    End If
                    ' DoEvents lets the progress bar and label repaint, and the toolbar disabled
                    ' earlier keeps the menus from starting another load during this. The 5 ms
                    ' sleep adds about 5 seconds per 1000 records.
                    Application.DoEvents()
                    Threading.Thread.Sleep(5)
                End While
                LiList.Text = songFileList
                Label1.Text = "合計 " + Str(cdd.RowCount) + "件のCD情報が見つかりました。"
                pwt.Visible = False
            End Using
            ' This toggles Reload. After Open it ends enabled; Reload_Click turns it off again
            ' afterward.
            If Reload.Enabled = False Then
                Reload.Enabled = True
            Else
                Reload.Enabled = False
            End If
            ToolStrip1.Enabled = True
        End If
    End Sub

    Private Sub t128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t128.Click
        ' The five size items act as a one-of-five choice. The new size is only stored here, so
        ' Reload is enabled to apply it.
        t256.Checked = False
        t128.Checked = True
        t64.Checked = False
        t32.Checked = False
        t16.Checked = False
        jsiz = 128
        If ipath <> "" Then
            Reload.Enabled = True
        End If
    End Sub

    Private Sub t256_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t256.Click
        t256.Checked = True
        t128.Checked = False
        t64.Checked = False
        t32.Checked = False
        t16.Checked = False
        ' At 256, rows become 256 pixels tall, so the height set in Load shows a single row.
        jsiz = 256
        If ipath <> "" Then
            Reload.Enabled = True
        End If
    End Sub

    Private Sub t64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t64.Click
        t256.Checked = False
        t128.Checked = False
        t64.Checked = True
        t32.Checked = False
        t16.Checked = False
        ' Sizes above 16, such as 64, use wrapped text and reserve jsiz pixels in the width split.
        jsiz = 64
        If ipath <> "" Then
            Reload.Enabled = True
        End If
    End Sub

    Private Sub t32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t32.Click
        t256.Checked = False
        t128.Checked = False
        t64.Checked = False
        t32.Checked = True
        t16.Checked = False
        ' At 32, covers up to 32 pixels that fall through to the Bitmap copy keep their size.
        jsiz = 32
        If ipath <> "" Then
            Reload.Enabled = True
        End If
    End Sub

    Private Sub t16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t16.Click
        t256.Checked = False
        t128.Checked = False
        t64.Checked = False
        t32.Checked = False
        t16.Checked = True
        ' At 16, csvload switches to unwrapped text and a 20-pixel reserve, while using full
        ' covers rather than the placeholder icon.
        jsiz = 16
        If ipath <> "" Then
            Reload.Enabled = True
        End If
    End Sub


    Private Sub Reload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reload.Click
        csvload()
        If ipath <> "" Then
            ' Forces Reload off after the reload, so it stays off until an option or a resize
            ' enables it again.
            Reload.Enabled = False
        End If
    End Sub

    Private Sub 画像を表示しないToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntumb.Click
        ' Toggled by hand; the change only takes effect when csvload next runs.
        If ntumb.Checked = True Then
            ntumb.Checked = False
        Else
            ntumb.Checked = True
        End If
        If ipath <> "" Then
            Reload.Enabled = True
        End If
    End Sub

    Private Sub autocell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autocell.Click
        ' Form1_SizeChanged reads this at once on the next resize, and csvload reads it on reload.
        If autocell.Checked = False Then
            autocell.Checked = True
        Else
            autocell.Checked = False
        End If
        If ipath <> "" Then
            Reload.Enabled = True
        End If
    End Sub

    Private Sub siz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles siz.Click

    End Sub

    Private Sub nost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nost.Click
        ' Chooses the Normal or Zoom image layout in csvload. Unlike the other options, it does
        ' not enable Reload.
        Select Case nost.Checked
            Case True
                nost.Checked = False
            Case False
                nost.Checked = True
        End Select
    End Sub
End Class
