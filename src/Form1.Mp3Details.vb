' Reads the ID3 tag of the MP3 in the selected grid row, shows its fields in a context menu, pages
' through its embedded pictures, and reshapes file-name text. LoadMP3Details fills the form-level
' fields nNumPicsInTag, nImageNum, sPictureData, iTagImage and sTagImageType, then rebuilds
' ContextMenuStrip1. Button19 and Button20 re-read the tag for the row at nContextRowIndex and
' move nImageNum through the pictures. Clicking PictureBox1 saves or closes the shown image, and
' OpenImage replaces it with a file from disk. The tooltip handlers are attached by item index, so
' they depend on the item order LoadMP3Details builds. SmartApostrophe and WordCase are standalone
' string transforms driven by sArray and sWordCaseArray.
Imports System.Timers
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when the grid has rows, the index is non-negative and tab index 4 is selected;
    ''' otherwise it does nothing. Cell 2 holds the file name with its extension and cell 3 the
    ''' folder, which is joined directly, so the folder text must already end with a path separator.
    ''' </summary>
    Private Sub LoadMP3Details(ByVal nRowIndex As Integer, ByVal nColIndex As Integer)

        Dim oID3 As New ID3
        Dim nDuration As Integer
        Dim pLocation As Point
        Dim bGotPic As Boolean

        If DataGridView1.RowCount > 0 And nRowIndex >= 0 Then

            If TabControl1.SelectedIndex = 4 Then
                Dim sFilename As String = DataGridView1.Rows(nRowIndex).Cells(2).Value.ToString
                Dim sPath As String = DataGridView1.Rows(nRowIndex).Cells(3).Value.ToString
                Dim sTitle As String
                Dim sArtist As String
                Dim sAlbum As String
                Dim sYear As String
                Dim sGenre As String
                Dim sComment As String
                Dim sImage As String
                Dim sDuration As String
                Dim sTrack As String
                ' The extension is everything after the last dot, so "song.live.MP3" gives
                ' extension "MP3" and base name "song.live"; earlier dots stay in the name.
                Dim sExtension As String = Mid(sFilename, (InStrRev(sFilename, ".") + 1))
                sFilename = Mid(sFilename, 1, (InStrRev(sFilename, ".") - 1))
                Dim sTagVersion As String = "<null>"

                ' Only extensions equal to "mp3" in any letter case are inspected; other rows get
                ' no menu.
                If (StrConv(sExtension, vbLowerCase) = "mp3") Then

                    oID3.Filename = (sPath & sFilename & "." & sExtension)
                    oID3.GetId3()

                    sTagVersion = oID3.TagVersion

                    ' An empty TagVersion means no tag was found, which leads to the short "No Tag
                    ' Present" menu below.
                    If sTagVersion <> "" Then

                        sTitle = oID3.GetTitle
                        sComment = oID3.GetComment
                        sArtist = oID3.GetArtist

                        sTrack = oID3.GetTrack
                        ' A track stored as "number/total", such as "3/12", is cut down to "3".
                        If InStr(sTrack, "/") > 0 Then
                            sTrack = Mid(sTrack, 1, InStr(sTrack, "/") - 1)
                        End If

                        sYear = oID3.GetYear
                        ' When the year getter returns nothing, the text of the TDRC frame is used
                        ' instead.
                        If sYear = "" Then
                            sYear = oID3.TTAG("TDRC")
                        End If

                        sAlbum = oID3.GetAlbum
                        sGenre = oID3.GetGenre
                        ' Empty fields are shown as "<null>" so that every menu line has a visible
                        ' value.
                        If sTitle = "" Then sTitle = "<null>"
                        If sComment = "" Then sComment = "<null>"
                        If sArtist = "" Then sArtist = "<null>"
                        If sTrack = "" Then sTrack = "<null>"
                        If sYear = "" Then sYear = "<null>"
                        If sAlbum = "" Then sAlbum = "<null>"
                        If sGenre = "" Then sGenre = "<null>"

                        sImage = "No image"
                        ' These are form-level fields read later by Button19, Button20 and
                        ' OpenImage; they are reset here so that paging starts at the first
                        ' picture of this file.
                        nNumPicsInTag = 0
                        nNumPicsInTag = oID3.Get_nbAPIC()
                        bGotPic = False
                        If nNumPicsInTag > 0 Then
                            sImage = nNumPicsInTag.ToString & " "
                            ' The label uses the first picture's description cut to 20 characters
                            ' or, when that is empty, the name looked up in sPictureTypes by its
                            ' picture type number.
                            If Len(oID3.PictureDescr(0)) > 0 Then
                                sImage &= Mid(oID3.PictureDescr(0), 1, 20)
                            Else
                                sImage &= sPictureTypes(oID3.PictureType(0))
                            End If
                            nImageNum = 0
                            sPictureData = oID3.PictureData(0)
                            Dim nLength As Integer = sPictureData.Length
                            ' The picture data arrives as a string with one character per byte,
                            ' and each character's Asc code becomes one byte. An array declared
                            ' with bound nLength holds nLength + 1 bytes, so its last byte stays
                            ' zero.
                            Dim bDataArray(nLength) As Byte
                            If nLength > 0 Then
                                Try
                                    Dim i As Integer
                                    For i = 0 To nLength - 1
                                        bDataArray(i) = Asc(Mid(sPictureData, i + 1, 1))
                                    Next i
                                    ' With both flags true, embedded colour management is used and
                                    ' the data is validated; a stream that is not a readable image
                                    ' throws and lands in the Catch.
                                    iTagImage = Image.FromStream(New MemoryStream(bDataArray), True, True)

                                    ' When no case below matches, the text falls back to
                                    ' RawFormat's own string.
                                    Dim sImageFormat As String = iTagImage.RawFormat.ToString
                                    If iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Bmp) Then
                                        sImageFormat = "BMP"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Emf) Then
                                        sImageFormat = "EMF"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Exif) Then
                                        sImageFormat = "EXIF"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Gif) Then
                                        sImageFormat = "GIF"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Icon) Then
                                        sImageFormat = "ICO"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Jpeg) Then
                                        sImageFormat = "JPG"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.MemoryBmp) Then
                                        sImageFormat = "MemoryBMP"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Png) Then
                                        sImageFormat = "PNG"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Tiff) Then
                                        sImageFormat = "TIF"
                                    ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Wmf) Then
                                        sImageFormat = "WMF"
                                    End If

                                    ' The size is written height first, so a picture 300 high and
                                    ' 500 wide reads "(JPG: 300x500)".
                                    sImage = sImage & " (" & sImageFormat & ": " & iTagImage.Size.Height.ToString & "x" & iTagImage.Size.Width.ToString & ")"
                                    PictureBox1.Image = iTagImage
                                    ' The lower-cased type, such as "jpg", becomes the extension
                                    ' filter when the picture is saved with a right click.
                                    sTagImageType = StrConv(sImageFormat, vbLowerCase)
                                    bGotPic = True
                                Catch ex As Exception
                                    ' A picture that fails to decode leaves the menu showing its
                                    ' count and description without format and size, and clears
                                    ' the shared picture state.
                                    PictureBox1.Image = Nothing
                                    sTagImageType = ""
                                    bGotPic = False
                                    sPictureData = ""
                                End Try
                            End If
                        End If

                        nDuration = oID3.GetLength
                        sDuration = DurationToString(nDuration)

                        ' Items are rebuilt from empty on every call. Their order is fixed: 0
                        ' version, 1 track, 2 title, 3 artist, 4 album, 5 year, 6 genre, 7
                        ' comment, 8 image, 9 length, 10 copy all, 11 remove. The hover handlers
                        ' below rely on these indexes.
                        ContextMenuStrip1.Items.Clear()
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Tag Version: " & sTagVersion, Nothing, New EventHandler(AddressOf ContextMenu1_Click)))
                        ' Every item, informational ones included, sends its clicks to
                        ' ContextMenu1_Click; the copy icon marks the items whose tooltips offer
                        ' copying.
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Track: " & sTrack, My.Resources.copy, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Title: " & sTitle, Nothing, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Artist: " & sArtist, My.Resources.copy, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Album: " & sAlbum, My.Resources.copy, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Year: " & sYear, My.Resources.copy, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Genre: " & sGenre, My.Resources.copy, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Comment: " & sComment, My.Resources.copy, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Image: " & sImage, My.Resources.image, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Length: " & sDuration, Nothing, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Copy All To Template", My.Resources.copyall, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Remove v" & sTagVersion & " Tag", My.Resources.clear, New EventHandler(AddressOf ContextMenu1_Click)))

                        ' Each hover handler is named after the index it serves; items 0, 2 and 9
                        ' (version, title, length) get none and so show no tooltip.
                        AddHandler ContextMenuStrip1.Items(1).MouseEnter, AddressOf ContextMenu1_MouseEnter1
                        AddHandler ContextMenuStrip1.Items(1).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(3).MouseEnter, AddressOf ContextMenu1_MouseEnter3
                        AddHandler ContextMenuStrip1.Items(3).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(4).MouseEnter, AddressOf ContextMenu1_MouseEnter4
                        AddHandler ContextMenuStrip1.Items(4).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(5).MouseEnter, AddressOf ContextMenu1_MouseEnter5
                        AddHandler ContextMenuStrip1.Items(5).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(6).MouseEnter, AddressOf ContextMenu1_MouseEnter6
                        AddHandler ContextMenuStrip1.Items(6).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(7).MouseEnter, AddressOf ContextMenu1_MouseEnter7
                        AddHandler ContextMenuStrip1.Items(7).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(8).MouseEnter, AddressOf ContextMenu1_MouseEnter8
                        AddHandler ContextMenuStrip1.Items(8).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(10).MouseEnter, AddressOf ContextMenu1_MouseEnter10
                        AddHandler ContextMenuStrip1.Items(10).MouseLeave, AddressOf ContextMenu1_MouseLeave
                        AddHandler ContextMenuStrip1.Items(11).MouseEnter, AddressOf ContextMenu1_MouseEnter11
                        AddHandler ContextMenuStrip1.Items(11).MouseLeave, AddressOf ContextMenu1_MouseLeave

                    Else

                        ' Without a tag only the length is reported, and the blank first and last
                        ' items pad the short menu.
                        nDuration = oID3.GetLength
                        sDuration = DurationToString(nDuration)

                        ContextMenuStrip1.Items.Clear()
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("", Nothing, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("No Tag Present", Nothing, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("Length: " & sDuration, Nothing, New EventHandler(AddressOf ContextMenu1_Click)))
                        ContextMenuStrip1.Items.Add(New ToolStripMenuItem("", Nothing, New EventHandler(AddressOf ContextMenu1_Click)))

                    End If

                    ' The menu opens at the grid's top-right corner; for a grid 800 wide and a
                    ' menu 250 wide, X is 550.
                    pLocation.X = DataGridView1.Width - ContextMenuStrip1.Width
                    pLocation.Y = 0

                    ContextMenuStrip1.Show(DataGridView1, pLocation)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each enter handler sets a tooltip on the whole strip, not on the item, and
    ''' ContextMenu1_MouseLeave resets it to empty text so the tip does not carry over to other
    ''' items.
    ''' </summary>
    Private Sub ContextMenu1_MouseEnter1(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to copy track number to template")
    End Sub
    Private Sub ContextMenu1_MouseEnter3(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to copy artist name to template")
    End Sub
    Private Sub ContextMenu1_MouseEnter4(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to copy album name to template")
    End Sub
    Private Sub ContextMenu1_MouseEnter5(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to copy year to template")
    End Sub
    Private Sub ContextMenu1_MouseEnter6(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to copy genre to template")
    End Sub
    Private Sub ContextMenu1_MouseEnter7(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to copy comment to template")
    End Sub
    Private Sub ContextMenu1_MouseEnter8(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is late-bound to the menu item; its text contains "No image" when the tag had no
        ' picture, so the tip offers to add one instead of viewing.
        If sender.text.contains("No image") Then
            toolTip.SetToolTip(ContextMenuStrip1, "Click to add an image")
        Else
            toolTip.SetToolTip(ContextMenuStrip1, "Click to view image(s)")
        End If
    End Sub
    Private Sub ContextMenu1_MouseEnter10(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to copy all to template")
    End Sub
    Private Sub ContextMenu1_MouseEnter11(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "Click to remove the tag from the file")
    End Sub
    Private Sub ContextMenu1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        toolTip.SetToolTip(ContextMenuStrip1, "")
    End Sub

    ''' <summary>
    ''' The handler takes MouseEventArgs so that the button can be tested. A right click saves the
    ''' shown picture in its raw format; any other click closes the viewer and hides its navigation
    ''' controls.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.Click
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' right click
            SaveFileDialog2.Title = "Please enter a filename for the Image"
            SaveFileDialog2.FileName = ""
            ' The filter is built from sTagImageType; for "png" it reads "Image Files
            ' (*.png)|*.png".
            SaveFileDialog2.Filter = "Image Files (*." & sTagImageType & ")|*." & sTagImageType

            ' Saving happens only after OK with a non-empty name.
            If SaveFileDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK And SaveFileDialog2.FileName <> "" Then
                iTagImage.Save(SaveFileDialog2.FileName, iTagImage.RawFormat)
            End If
        Else
            'left click
            iTagImage = Nothing
            sTagImageType = ""
            PictureBox1.Visible = False
            ' After LoadMP3Details or OpenImage, iTagImage and the box's image are the same
            ' object, and iTagImage has been cleared before that image is disposed.
            If PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
            End If
            Button19.Visible = False
            Button20.Visible = False
            Button38.Visible = False
            Label25.Visible = False
        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button18.Click

        'add an image
        OpenImage()

    End Sub

    ''' <summary>
    ''' Loads a picture chosen from disk into PictureBox1, keeps it as iTagImage with a lower-case
    ''' type in sTagImageType, and sets bImageFromFile to mark that it came from a file rather than
    ''' from the tag.
    ''' </summary>
    Private Sub OpenImage()

        OpenFileDialog2.Title = "Add Image - Select an Image File"
        OpenFileDialog2.FileName = ""
        OpenFileDialog2.Filter = "Image Files (*.jpg, *.png, *.gif, *.bmp)|*.jpg; *.png; *.gif; *.bmp"
        If OpenFileDialog2.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            ' Setting ImageLocation and then calling Load reads the file synchronously, so
            ' PictureBox1.Image is ready on the next line.
            PictureBox1.ImageLocation = OpenFileDialog2.FileName
            PictureBox1.Load()
            iTagImage = PictureBox1.Image

            If iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Bmp) Then
                sTagImageType = "bmp"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Emf) Then
                sTagImageType = "emf"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Exif) Then
                sTagImageType = "exif"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Gif) Then
                sTagImageType = "gif"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Icon) Then
                sTagImageType = "ico"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Jpeg) Then
                sTagImageType = "jpg"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.MemoryBmp) Then
                sTagImageType = "MemoryBMP"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Png) Then
                sTagImageType = "png"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Tiff) Then
                sTagImageType = "tif"
            ElseIf iTagImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Wmf) Then
                sTagImageType = "wmf"
            End If

            PictureBox1.Visible = True
            bImageFromFile = True
            ' When the tag holds more than one picture, only Next and the 1-based number label
            ' (nImageNum + 1) are shown; Previous and Button38 stay hidden.
            If nNumPicsInTag > 1 Then
                Button19.Visible = True
                Button20.Visible = False
                Button38.Visible = False
                Label25.Text = (nImageNum + 1).ToString
                Label25.Visible = True
            Else
                Button19.Visible = False
                Button20.Visible = False
                Button38.Visible = False
                Label25.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the next tag picture. Each click re-reads the tag from the file of row
    ''' nContextRowIndex and refreshes the picture count, rather than using cached data.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button19.Click

        'next
        Dim oID3 As New ID3
        Dim sFilename As String
        Dim sPath As String
        Dim sExtension As String

        sFilename = DataGridView1.Rows(nContextRowIndex).Cells(2).Value.ToString
        sPath = DataGridView1.Rows(nContextRowIndex).Cells(3).Value.ToString

        sExtension = Mid(sFilename, (InStrRev(sFilename, ".") + 1))
        sFilename = Mid(sFilename, 1, (InStrRev(sFilename, ".") - 1))

        oID3.Filename = (sPath & sFilename & "." & sExtension)
        oID3.GetId3()

        nNumPicsInTag = 0
        nNumPicsInTag = oID3.Get_nbAPIC()

        ' Moves forward only while nImageNum is below the last index; with 3 pictures, indexes 0
        ' and 1 step to 1 and 2, and a click at 2 does nothing.
        If nNumPicsInTag > 0 And nImageNum < nNumPicsInTag - 1 Then

            nImageNum += 1
            sPictureData = oID3.PictureData(nImageNum)
            Dim nLength As Integer = sPictureData.Length
            Dim bDataArray(nLength) As Byte
            If nLength > 0 Then
                Try
                    Dim i As Integer
                    For i = 0 To nLength - 1
                        bDataArray(i) = Asc(Mid(sPictureData, i + 1, 1))
                    Next i
                    ' Both flags are false here, unlike in LoadMP3Details, so there is no colour
                    ' management and no up-front validation.
                    iTagImage = Image.FromStream(New MemoryStream(bDataArray), False, False)
                    PictureBox1.Image = iTagImage

                Catch ex As Exception
                    ' When decoding fails, the box is blanked, but the index has already moved and
                    ' the label below still shows the new number.
                    PictureBox1.Image = Nothing
                    sPictureData = ""
                End Try

                ' Next is hidden on the last picture, and Previous is shown after every forward
                ' step.
                If nImageNum = nNumPicsInTag - 1 Then
                    Button19.Visible = False
                End If
                Button20.Visible = True
                Label25.Text = (nImageNum + 1).ToString
                ' Button38 is drawn white on red when the shown index equals iImageNum, and in
                ' system colours otherwise.
                If iImageNum = nImageNum Then
                    Button38.ForeColor = Color.White
                    Button38.BackColor = Color.Red
                Else
                    Button38.ForeColor = SystemColors.ControlText
                    Button38.BackColor = SystemColors.Control
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirrors Button19_Click: it re-reads the tag on each click and steps nImageNum down towards
    ''' 0.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Click

        'previous
        Dim oID3 As New ID3
        Dim sFilename As String
        Dim sPath As String
        Dim sExtension As String

        sFilename = DataGridView1.Rows(nContextRowIndex).Cells(2).Value.ToString
        sPath = DataGridView1.Rows(nContextRowIndex).Cells(3).Value.ToString

        sExtension = Mid(sFilename, (InStrRev(sFilename, ".") + 1))
        sFilename = Mid(sFilename, 1, (InStrRev(sFilename, ".") - 1))

        oID3.Filename = (sPath & sFilename & "." & sExtension)
        oID3.GetId3()

        nNumPicsInTag = 0
        nNumPicsInTag = oID3.Get_nbAPIC()

        ' Steps back only while nImageNum is above 0; Previous hides at index 0 and Next
        ' reappears.
        If nNumPicsInTag > 0 And nImageNum > 0 Then

            nImageNum -= 1
            sPictureData = oID3.PictureData(nImageNum)
            Dim nLength As Integer = sPictureData.Length
            Dim bDataArray(nLength) As Byte
            If nLength > 0 Then
                Try
                    Dim i As Integer
                    For i = 0 To nLength - 1
                        bDataArray(i) = Asc(Mid(sPictureData, i + 1, 1))
                    Next i
                    iTagImage = Image.FromStream(New MemoryStream(bDataArray), False, False)
                    PictureBox1.Image = iTagImage

                Catch ex As Exception
                    PictureBox1.Image = Nothing
                    sPictureData = ""
                End Try

                If nImageNum = 0 Then
                    Button20.Visible = False
                End If
                Button19.Visible = True
                Label25.Text = (nImageNum + 1).ToString
                If iImageNum = nImageNum Then
                    Button38.ForeColor = Color.White
                    Button38.BackColor = Color.Red
                Else
                    Button38.ForeColor = SystemColors.ControlText
                    Button38.BackColor = SystemColors.Control
                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' Puts back apostrophes in the words listed in sArray. Each entry, with its apostrophes
    ''' removed, is searched for case-insensitively. A match standing as a whole word, with no
    ''' letter directly before or after it, gets an apostrophe where the entry's first one sits.
    ''' </summary>
    Private Function SmartApostrophe(ByVal sFilename As String) As String

        Dim i As Integer
        Dim nPos As Integer
        Dim nLoc As Integer
        Dim sFind As String = ""
        Dim nCount As Integer = 1
        Dim compString As CompareMethod = CompareMethod.Text

        For i = 0 To sArray.Length - 1

            sFind = Replace(sArray(i), "'", "")
            nPos = InStr(sFilename, sFind, compString)
            ' An entry that is empty or made only of apostrophes is skipped by the sFind test.
            While nPos > 0 And sFind <> ""

                ' At the end of the name Mid returns an empty string, which does not match
                ' "[A-Za-z]", so a match that ends the name counts as a word end.
                If Not Mid(sFilename, nPos + Len(sFind), 1) Like "[A-Za-z]" Then
                    'end of word
                    If nPos > 1 Then
                        If Not Mid(sFilename, nPos - 1, 1) Like "[A-Za-z]" Then
                            'start of word
                            nLoc = InStr(sArray(i), "'")
                            If nLoc > 0 Then
                                sFilename = sFilename.Insert(nPos + nLoc - 2, "'")
                            End If
                        End If
                    Else
                        ' At the very start of the name there is no preceding character to test.
                        ' This first occurrence is replaced by the entry as written, including its
                        ' letter case.
                        sFilename = Replace(sFilename, sFind, sArray(i), , nCount, CompareMethod.Text)
                    End If
                End If

                ' The search resumes one character past the last match. After an insertion the
                ' word contains an apostrophe and no longer matches sFind, so it is not processed
                ' twice.
                nPos = InStr(nPos + 1, sFilename, sFind, compString)

            End While

        Next

        SmartApostrophe = sFilename

    End Function

    ''' <summary>
    ''' Title-cases a name, upper-cases the letter that directly follows any sWordCaseArray entry,
    ''' then lower-cases suffixes that follow digits.
    ''' </summary>
    Private Function WordCase(ByVal sFilename As String) As String

        ' compString is never assigned, so it holds 0, which is CompareMethod.Binary; the StrComp
        ' match below is therefore case-sensitive against the proper-cased text.
        Dim compString As CompareMethod
        Dim i As Integer
        Dim j As Integer
        Dim sWord As String = ""

        ' vbProperCase capitalises the first letter of each word and lower-cases the rest, so
        ' entries only match as they look after this step.
        sFilename = StrConv(sFilename, vbProperCase)

        'word case
        For j = 0 To sWordCaseArray.Length - 1
            sWord = sWordCaseArray(j)
            If Len(sFilename) >= Len(sWord) And sWord <> "" Then
                For i = 1 To Len(sFilename)
                    ' With entry "Mc", "Mcdonald" matches at position 1 and the following "d" is
                    ' in a-z, so the name becomes "McDonald". Only a lower-case letter qualifies,
                    ' and at the end of the name Mid returns "", which does not match. The name's
                    ' length never changes inside the loop.
                    If StrComp(Mid(sFilename, i, Len(sWord)), sWord, compString) = 0 And Regex.IsMatch(Mid(sFilename, i + Len(sWord), 1), "[a-z]") Then
                        sFilename = Mid(sFilename, 1, (i + Len(sWord)) - 1) & Mid(sFilename, i + Len(sWord), 1).ToUpper & Mid(sFilename, i + Len(sWord) + 1)
                    End If
                Next
            End If
        Next

        ' A capitalised suffix directly after a digit, such as "2Nd" or "1980S", becomes "2nd" or
        ' "1980s". \b requires the suffix to end the word, so "4Things" is left as it is.
        sFilename = Regex.Replace(sFilename, "(\d)St\b", "$1st")
        sFilename = Regex.Replace(sFilename, "(\d)Nd\b", "$1nd")
        sFilename = Regex.Replace(sFilename, "(\d)Rd\b", "$1rd")
        sFilename = Regex.Replace(sFilename, "(\d)Th\b", "$1th")
        sFilename = Regex.Replace(sFilename, "(\d)S\b", "$1s")

        WordCase = sFilename

    End Function

End Class
