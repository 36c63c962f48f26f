' Edits a ten-entry menu and up to ten text pages, keeps them in the ligne array, saves them as
' XML and turns them into a tokenized program file. The textboxes show one page at a time: the
' tree picks the page, TextChanged writes each box back into ligne, and the character buttons
' insert text at the caret of the last focused box. nouveau, open and enregistre reset, load and
' store ligne, along with the modified and saved flags that the New, Open and FXI commands check.
' Generating the .FXI runs compile, which writes a menu program as text, then createfxi, which
' tokenizes it, puts a header in front and remaps every byte through the tables built by
' CreateFxiDico.
Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Public Class Form1
    ''' <summary>
    ''' Ten boxes, index 0 to 9; each box's Tag holds its index as text, which the handlers turn
    ''' back into the row of ligne.
    ''' </summary>
    Dim txt(9) As TextBox
    ''' <summary>
    ''' Form1_Load fills only indices 0–24 by 0–3, giving 100 buttons labelled from caracteres in
    ''' the order i*4+j.
    ''' </summary>
    Dim bt(25, 4) As Button
    ''' <summary>
    ''' First index is the page, second the line; page 0 holds the ten menu titles, pages 1 to 10
    ''' hold their content, and the code uses pages 0 to 10 only.
    ''' </summary>
    Dim ligne(13, 9) As String
    ''' <summary>
    ''' After nouveau this is the startup folder plus "\*.ccr", so the dialogs open there with that
    ''' pattern; btsaveprog_Click derives the .FXI name by swapping its last four characters.
    ''' </summary>
    Dim filename As String
    Dim page As Integer
    ''' <summary>
    ''' Line of the box that last had focus; bt_click inserts into that box.
    ''' </summary>
    Dim linnum As Integer
    Dim progname As String
    ''' <summary>
    ''' Set to 1 by a key press or a button insert, and to 0 by nouveau, open or a save; New and
    ''' Open offer to save when it is 1.
    ''' </summary>
    Dim modified As Integer
    ''' <summary>
    ''' Set to 1 once filename comes from a save dialog or an open, so enregistre writes without
    ''' asking; the FXI command requires it.
    ''' </summary>
    Dim saved As Integer
    Dim fontfile As String = Application.StartupPath & "\FXI3 TT.ttf"
    ''' <summary>
    ''' Labels of the character buttons, separated by "|"; the trailing "|" leaves an empty last
    ''' element that Form1_Load never shows. Labels such as "sin " keep their space so the inserted
    ''' text matches the patterns that replace looks for.
    ''' </summary>
    Dim caracteres As String = "[|]|{|}|(|)|*|+|-|¹|/|»|<|=|>|á|â|ã|^|º|ä|#|$|%" + _
    "|sin |cos |tan |sin› |cos› |tan› |ln |ª|†|–|¸|‹|Œ|›|œ|µ|¼|Â|Ã|Ë|Ì|Ó|Ô|Õ|Ö|×|Ø" + _
                               "|Ù|Ú|Û|Ü|Î|Ð|½|e|à|"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '==========install font===============
        If Not File.Exists(fontfile) Then
            ' CreateNew would fail on an existing file, which the check above rules out.
            Dim fs As New FileStream(fontfile, FileMode.CreateNew)
            Dim w As New BinaryWriter(fs)
            w.Write(My.Resources.FXI3_TT)
            w.Flush()
            w.Close()
            fs.Close()
            fs.Dispose()
        End If

        ' Static keeps the collection and the font alive after Load returns, while the boxes,
        ' buttons and tree go on using fo.
        Static ss As New System.Drawing.Text.PrivateFontCollection()
        ss.AddFontFile(fontfile)

        Static fa As New System.Drawing.FontFamily("FXI3 TT", ss)
        Static fo As New System.Drawing.Font(fa, 10, FontStyle.Regular, GraphicsUnit.Pixel)
        ' libgdiplus (Mono) cannot measure a font from a PrivateFontCollection; the font of the
        ' same family name serves there.
        Try
            fo.GetHeight()
        Catch ex As ArgumentException
            fo = New System.Drawing.Font(fa.Name, 10, FontStyle.Regular, GraphicsUnit.Pixel)
        End Try
        '====================================
        For i = 0 To 9
            Dim t As New TextBox()
            With t
                .Size = New Size(modelbox.Width, 10)
                ' Each box sits 26 pixels below the previous one, starting at modelbox's top and
                ' taking its width.
                .Location = New Point(modelbox.Left, i * 26 + modelbox.Top)
                .Text = i.ToString()
                .BorderStyle = BorderStyle.FixedSingle
                .Tag = CStr(i)
                .TabIndex = 2 + i
                .AllowDrop = True
                .Font = fo
            End With
            Me.Controls.Add(t)
            txt(i) = t
            ' Each box gets the same three handlers, which find their row through Tag.
            AddHandler txt(i).TextChanged, AddressOf txt_onchange
            AddHandler txt(i).GotFocus, AddressOf txt_GotFocus
            AddHandler txt(i).KeyDown, AddressOf txt_KeyDown
        Next

        ' Both loops stop one short of the upper bound, so i runs 0–24 and j 0–3.
        For i = 0 To bt.GetUpperBound(0) - 1
            For j = 0 To bt.GetUpperBound(1) - 1
                Dim b As New Button
                With b
                    .Size = New Size(47, 26)
                    'colone,ligne=i*nbligne+j
                    If i * bt.GetUpperBound(1) + j < caracteres.Split("|"c).GetUpperBound(0) Then
                        .Text = caracteres.Split("|"c)(i * bt.GetUpperBound(1) + j)
                        .TabIndex = 12 + i
                    Else
                        .Visible = False
                    End If
                    .Font = fo
                End With
                b.Margin = New Padding(0, 0, 0, 0)
                PanelBt.Controls.Add(b)
                bt(i, j) = b
                AddHandler bt(i, j).Click, AddressOf bt_click

            Next
        Next

        ' Loads ligne's defaults and fills the boxes before the tree is expanded.
        nouveau()

        Tree.ExpandAll()
        Tree.Font = fo
        Me.Select(True, False)
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed


    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing


    End Sub

    Private Sub btnew_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NouveauToolStripMenuItem.Click, NouveauToolStripButton.Click
        ' Yes starts a new document only if the save went through; Cancel or closing the box
        ' leaves everything as it is.
        If modified = 1 Then
            Select Case MsgBox("Le fichier a été modifié. Voulez vous enregistrer les modification ?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    If enregistre() = 1 Then
                        nouveau()
                    End If
                Case MsgBoxResult.No
                    nouveau()
                Case MsgBoxResult.Cancel
                Case MsgBoxResult.Abort
                Case MsgBoxResult.Retry
                Case MsgBoxResult.Ignore
            End Select
        Else
            nouveau()
        End If
    End Sub

    Private Sub btopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OuvrirToolStripMenuItem.Click, OuvrirToolStripButton.Click
        If modified = 1 Then
            Select Case MsgBox("Le fichier a été modifié. Voulez vous enregistrer les modification ?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    ' A cancelled save dialog stops the open, so unsaved edits are not dropped.
                    If enregistre() = 0 Then
                        Exit Sub
                    End If
                Case MsgBoxResult.No
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' For a new document this points the dialog at the startup folder with "*.ccr" as its
        ' name.
        Opendialog.InitialDirectory = Path.GetDirectoryName(filename)
        Opendialog.FileName = Path.GetFileName(filename)
        If (Opendialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            filename = Opendialog.FileName
            open()
        End If
    End Sub

    Private Sub btsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnregistrerToolStripMenuItem.Click, EnregistrerToolStripButton.Click
        enregistre()
    End Sub

    Private Sub btsaveas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnregistrersousToolStripMenuItem.Click, EnregistrersousToolStripButton.Click
        If enregistresous() = 1 Then
            ' The name is now chosen, so setting saved makes enregistre skip its own dialog and
            ' write at once.
            saved = 1
            enregistre()
        End If
    End Sub

    Private Sub txt_onchange(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim linnumm As Integer = Val(sender.tag)
        ' Runs for typed text and for every Text assignment made in code, so loading a page into
        ' the boxes also rewrites ligne for whatever page is current at that moment.
        ligne(page, linnumm) = txt(linnumm).Text

        If page = 0 Then
            ' Menu titles on page 0 are mirrored in the first tree node's children, so renaming an
            ' entry renames its node.
            Tree.Nodes(0).Nodes(linnumm).Text = txt(linnumm).Text
        End If
    End Sub

    Private Sub txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        linnum = Val(sender.Tag)


    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim indx As Integer
        ' The caret position carries over to the other box, so moving up or down keeps the column.
        indx = txt(sender.tag).SelectionStart
        ' Tag is a string; late binding turns it into a number for the comparison and the index
        ' arithmetic, so box 0 ignores Up and box 9 ignores Down.
        If sender.tag > 0 And e.KeyCode = Keys.Up Then
            txt(sender.tag - 1).Focus()
            txt(sender.tag - 1).SelectionStart = indx
            txt(sender.tag - 1).SelectionLength = 0
        End If
        If sender.tag < 9 And e.KeyCode = Keys.Down Then
            txt(sender.tag + 1).Focus()
            txt(sender.tag + 1).SelectionStart = indx
            txt(sender.tag + 1).SelectionLength = 0
        End If
        ' Every key, arrows included, marks the document as modified.
        modified = 1
    End Sub

    Private Sub Tree_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree.AfterSelect
        ' page must change before the boxes are filled, because each assignment below fires
        ' txt_onchange, which writes into ligne(page, …).
        page = Val(Tree.SelectedNode.Tag)
        For i = 0 To 9
            txt(i).Text = ligne(page, i)
        Next

        If page <> 0 Then
            txt(9).Text = "Press [EXE] to go to menu"
            txt(9).Enabled = False
        Else
            txt(9).Enabled = True
        End If
    End Sub


    Private Sub bt_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim indx As Integer
        Dim sl As Integer
        ' Uses the box named by linnum rather than the sender, since clicking a button takes focus
        ' away from the box.
        indx = txt(linnum).SelectionStart
        sl = txt(linnum).SelectionLength
        ' The text goes in before the caret and any selection stays in place. Example: "AB" with
        ' the caret at 1 and button "sin " gives "Asin B" with the caret at 5.
        txt(linnum).Text = txt(linnum).Text.Insert(indx, sender.text)
        txt(linnum).Focus()
        txt(linnum).SelectionStart = indx + Len(sender.text)
        txt(linnum).SelectionLength = sl
        modified = 1
    End Sub

    Private Sub nouveau()
        ' A wildcard name: the dialogs open in the startup folder and show it as a pattern.
        filename = Application.StartupPath() & "\*.ccr"
        ' Page 0 gets the titles "Page 0" to "Page 9"; pages 1 to 10 are emptied.
        For i = 0 To 10
            For j = 0 To 9
                If i = 0 Then
                    ligne(i, j) = "Page " & j.ToString
                Else
                    ligne(i, j) = ""
                End If
            Next
        Next

        page = 0
        txt(0).Enabled = True
        progname = "Sans Titre"
        Me.Text = progname

        ' Selecting the root fires Tree_AfterSelect only when the selection changes; the loop
        ' below fills the boxes either way, and with page 0 each fill renames the matching tree
        ' node through txt_onchange.
        Tree.SelectedNode = Tree.Nodes(0)
        For i = 0 To 9
            txt(i).Text = ligne(page, i)
        Next
        ' Reset after the boxes are filled; TextChanged alone never sets modified.
        modified = 0
        saved = 0
    End Sub

    Private Function open()
        Try
            page = 0
            ' page is set to 0 and the root selected before the loop, which fills the boxes with
            ' page 0's lines and renames the tree nodes.
            Tree.SelectedNode = Tree.Nodes(0)

            Dim ds As New DataSet
            ' Expects the layout that enregistre writes: table 0 with at least 11 rows and 10
            ' values per row; fewer rows or columns raise an exception, which is caught below.
            ds.ReadXml(filename)

            For i = 0 To 10
                For j = 0 To 9
                    ' Row i is page i and column j is line j, read by position.
                    ligne(i, j) = ds.Tables(0).Rows(i).Item(j)
                    Tree.Nodes(0).Nodes(j).Text = ligne(0, j)
                    txt(j).Text = ligne(page, j)
                Next
            Next

            progname = Path.GetFileNameWithoutExtension(filename)
            Me.Text = progname
            saved = 1

        Catch
            MsgBox("Impossible d'ouvrir ce fichier, il est peut être endommagé ou de type incorrect.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            ' Drops the partial data and the file's name, so no save writes over that file.
            nouveau()
        Finally
        End Try
        ' Reached after both success and failure; on failure nouveau has already cleared the
        ' flags.
        modified = 0
        Return 1
    End Function

    Private Function enregistre()

        '-------begin save file-------------
        If Not saved = 0 Then
            GoTo savefile
        End If

        If enregistresous() = 0 Then
            Return 0
        End If

savefile:
        If File.Exists(filename) Then
            ' Deleting first means WriteXml always creates a fresh file.
            Kill(filename)
        End If

        Dim ds As New DataSet
        Dim table As New DataTable
        Dim col As DataColumn
        Dim row As DataRow

        table.TableName = "page"
        ds.Tables.Add(table)

        ' Eleven columns, Page0 to Page10, are created, but each row fills only Page0 to Page9.
        For j As Integer = 0 To 10
            col = New DataColumn
            col.ColumnName = "Page" + j.ToString
            ds.Tables(0).Columns.Add(col)
        Next

        ' One row per page, 0 to 10, which open reads back by position.
        For i As Integer = 0 To 10
            row = ds.Tables(0).NewRow()
            For j As Integer = 0 To 9
                row("Page" + j.ToString) = ligne(i, j)
            Next
            ds.Tables(0).Rows.Add(row)
        Next

        ds.WriteXml(filename)

        saved = 1
        modified = 0
        Return 1
    End Function

    Private Function enregistresous()
        SaveDialog.InitialDirectory = Path.GetDirectoryName(filename)
        SaveDialog.FileName = Path.GetFileName(filename)
        ' Returns 1 with the chosen name stored in filename, or 0 on cancel with filename
        ' unchanged.
        If SaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            filename = SaveDialog.FileName
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Two inverse lookup tables over 0–255, filled by CreateFxiDico.
    ''' </summary>
    Private fxitodec(255) As Integer, dectofxi(255) As Integer
    ' The code page that Chr and Asc use: the .FXI files hold one byte per character.
    Private ansi As System.Text.Encoding = System.Text.Encoding.GetEncoding(Globalization.CultureInfo.CurrentCulture.TextInfo.ANSICodePage)

    ''' <summary>
    ''' Builds a permutation of 0–255 in blocks of 32: cells from 255 downward fill each block as
    ''' four lines of 8, the lines taken from the highest to the lowest, with values rising inside a
    ''' line. Trace: cells 255–248 get 24–31, 247–240 get 16–23, 239–232 get 8–15, and 231–224 get
    ''' 0–7; Offset then jumps to 56 and the next block starts with 223→56. dectofxi is filled as
    ''' the inverse, for example dectofxi(24)=255.
    ''' </summary>
    Private Sub CreateFxiDico()
        Dim Offset As Integer = 24
        Dim NbCellsPerLine As Integer = 8
        Dim NbCharsLinePerBloc As Integer = 4

        Dim Bloc As Integer = 1
        Dim LinePerBloc As Integer = 1
        Dim Cell As Integer
        Dim BaseOffset As Integer = Offset
        For Cell = 255 To 0 Step -1
            fxitodec(Cell) = Offset
            dectofxi(Offset) = Cell

            Offset += 1
            Bloc += 1
            If Bloc > NbCellsPerLine Then
                Bloc = 1
                ' After 8 steps Offset has risen by 8, so subtracting 16 lands 8 below where the
                ' line started.
                Offset -= NbCellsPerLine * 2
                LinePerBloc += 1
            End If
            If LinePerBloc > NbCharsLinePerBloc Then
                ' After four lines the next block starts 32 past the previous block's starting
                ' offset.
                Offset = BaseOffset + NbCellsPerLine * NbCharsLinePerBloc
                BaseOffset = Offset
                LinePerBloc = 1
            End If
        Next
    End Sub

    '!- sous-routine de conversion de caractère fx-> décimale (ASCII Windows)
    Private Sub ConvDecToFxi(ByVal filesource As String, ByVal filedest As String)
        ' Both tables are rebuilt on every call.
        CreateFxiDico()

        Dim fs As New StreamReader(filesource, ansi)
        Dim ftemp As New StreamWriter(filedest, False, ansi) 'ex: "c:\dec2.txt"

        Dim strtemp As String
        Dim i As Integer
        strtemp = fs.ReadToEnd 'fonction de récupération de code source du fichier d'entrée (source.txt)
        For i = 0 To strtemp.Length - 1
            ' Each character goes through Asc, fxitodec and Chr, so each output byte is the table
            ' value of the input byte. Example: byte 255 becomes 24.
            ftemp.Write(Chr(fxitodec(Asc(strtemp.Substring(i, 1)))))
        Next

        'On termine !
        ftemp.Close()
        fs.Close()
        ftemp.Dispose()
        fs.Dispose()
    End Sub

    Private Sub ConvFxiToDec(ByVal filesource As String, ByVal filedest As String)
        CreateFxiDico()

        Dim fs As New StreamReader(filesource, System.Text.Encoding.Default)
        Dim ftemp As New StreamWriter(filedest, False, System.Text.Encoding.Default) 'ex: "c:\dec2.txt"

        Dim strtemp As String
        Dim i As Integer
        strtemp = fs.ReadToEnd 'fonction de récupération de code source du fichier d'entrée (source.txt)
        For i = 0 To strtemp.Length - 1
            ' Same walk with the inverse table: byte 24 becomes 255.
            ftemp.Write(Chr(dectofxi(Asc(strtemp.Substring(i, 1)))))
        Next


        'On termine !
        ftemp.Close()
        fs.Close()
        ftemp.Dispose()
        fs.Dispose()
    End Sub

    ''' <summary>
    ''' Returns count copies of Chr(asciicode); a count of 0 or less gives "".
    ''' </summary>
    Private Function st(ByVal asciicode As Integer, ByVal count As Integer) As String
        Dim tmp As String = ""
        For n As Integer = 1 To count
            tmp = tmp & Chr(asciicode)
        Next
        Return tmp
    End Function

    Private Sub createfxi(ByVal filesource As String, ByVal filedest As String, ByVal name As String)
        Dim s, s2 As String
        ' compile writes temp.txt as UTF-16 with a byte order mark, which this reader detects
        ' ahead of the encoding given.
        Dim fs As New StreamReader(filesource, System.Text.Encoding.Default)
        ' Header and program are first written here in the ansi code page, then ConvDecToFxi
        ' remaps every byte of this file, header included, into filedest.
        Dim fout As New StreamWriter(Application.StartupPath & "/temp2.txt", False, ansi) 'ex: "c:\dec2.txt"

        s2 = fs.ReadToEnd
        ' Runs before replace, so each program line ends with a bare CR and the Chr(10) that
        ' replace gives Û stays.
        s2 = s2.Replace(vbLf, "")
        s2 = replace(s2)

        ' Program names are capped at 8 characters; the 255 padding below fills the rest of each
        ' 8-byte slot.
        If name.Length > 8 Then name = name.Substring(0, 8)

        CreateFxiDico()

        s = ""
        ' Fixed header bytes, written one at a time through st.
        s = s + st(213, 1) + st(215, 1) + st(31, 1) + "FX-INTERFACE - YELLOW COMPUTING"
        s = s + st(0, 40) + st(6, 1) + st(0, 81) + st(7, 1) + st(0, 1)
        s = s + st(255, 2) + st(0, 2) + st(15, 1) + st(0, 1) + "CYCFXListItemNP" + st(0, 8)
        s = s + st(3, 1) + st(0, 1) + st(21, 1) + st(24, 1) + st(0, 5) + st(69, 1) + st(160, 1) + st(0, 76)
        s = s + st(1, 1) + st(128, 1) + st(0, 1) + st(0, 1) + st(1, 1) + st(0, 3) + st(1, 1) + st(0, 1) + st(3, 1) + st(0, 1) + st(85, 1) + st(26, 1) + st(0, 2) + st(4, 1) + st(0, 2)
        s = s + st(91, 1) + st(128, 1) + st(0, 76) + st(1, 1) + st(128, 1) + st(0, 2) + st(2, 1) + st(0, 3) + st(2, 1) + st(0, 3) + st(8, 1) + st(19, 1)
        s = s + st(0, 2) + st(34, 1) + st(0, 1) + st(0, 1) + st(131, 1) + st(128, 1) + st(0, 76)
        s = s + st(1, 1) + st(128, 1) + st(0, 2) + st(3, 1) + st(0, 3) + st(1, 1) + st(0, 1) + st(3, 1) + st(0, 1) + st(85, 1) + st(26, 1) + st(0, 1) + st(0, 1) + st(32, 1) + st(0, 2) + st(31, 1)
        s = s + st(129, 1) + st(0, 76) + st(1, 1) + st(128, 1) + st(0, 2) + st(4, 1) + st(0, 3) + st(2, 1) + st(0, 3) + st(8, 1) + st(19, 1) + st(0, 2)
        s = s + st(33, 1) + st(0, 2) + st(131, 1) + st(128, 1) + st(0, 76) + st(1, 1) + st(128, 1) + st(0, 2)
        s = s + st(5, 1) + st(0, 5) + st(2, 1) + st(0, 1) + st(88, 1) + st(16, 1) + st(0, 2) + st(30, 1)
        s = s + st(0, 2) + st(204, 1) + st(128, 1) + st(0, 76) + st(1, 1) + st(128, 1) + st(0, 2) + st(6, 1)
        s = s + st(0, 3) + st(1, 1) + st(0, 3) + st(8, 1) + st(17, 1) + st(0, 2) + st(30, 1)
        s = s + st(0, 2) + st(131, 1) + st(128, 1) + st(0, 76)

        fout.Write(s) 'ecriture de l'entete

        'début extention

        Dim ext, temp As String
        ext = ""
        ext = ext + st(1, 1) + st(0, 1)
        ext = ext + st(1, 1) + st(128, 1) + st(0, 6)
        ext = ext + st(2, 1) + st(0, 1) + st(1, 1) + st(0, 1) + st(186, 1) + st(30, 1) + st(0, 1) + st(0, 1) + st(34, 1) + st(0, 1)
        ' Length byte of the name, followed by the name itself.
        ext = ext + st(name.Length, 1) + name
        ext = ext + st(131, 1) + st(128, 1)
        ext = ext + st(0, 42)
        ext = ext + name + st(255, 8 - name.Length)
        ext = ext + st(0, 24) + st(1, 1) + st(0, 1) + st(1, 1) + st(0, 1)
        ' Program length plus 49, as four hex digits written low byte first. Example: a
        ' 200-character program gives 249, then "00F9", then Chr(&HF9) and Chr(0).
        temp = Hex(s2.Length + 48 + 1)
        temp = st(Asc("0"), 4 - temp.Length) + temp
        ext = ext + Chr(Val("&h" + temp.Substring(2, 2))) + Chr(Val("&h" + temp.Substring(0, 2)))
        ext = ext + "TXT" + st(0, 1) + "PG"
        ' Program length plus 3, as eight hex digits written high byte first. Example: 200 gives
        ' 203, then "000000CB", then bytes 0, 0, 0, 203.
        temp = Hex(s2.Length + 2 + 1)
        temp = st(Asc("0"), 8 - temp.Length) + temp
        temp = Chr(Val("&h" + temp.Substring(0, 2))) + Chr(Val("&h" + temp.Substring(2, 2))) + Chr(Val("&h" + temp.Substring(4, 2))) + Chr(Val("&h" + temp.Substring(6, 2)))
        ext = ext + temp
        ext = ext + name
        ext = ext + st(255, 8 - name.Length)
        ext = ext + st(255, 16)
        ext = ext + "NL"
        ext = ext + st(255, 12)
        ' The tokenized program follows, closed by byte 255 and seven zeros.
        ext = ext + s2 + Chr(255) + st(0, 7)
        fout.Write(ext)

        'On termine !
        fout.Close()
        fout.Dispose()
        fs.Close()
        fs.Dispose()

        ' temp2.txt becomes the final file once every byte has been remapped.
        ConvDecToFxi(Application.StartupPath & "/temp2.txt", filedest)
    End Sub

    ''' <summary>
    ''' Rewrites program text into one- and two-byte tokens by plain substring replacement over the
    ''' whole text, quoted strings included. Order matters where one pattern contains another:
    ''' "LpWhile " is replaced before "While " so that it becomes a single token.
    ''' </summary>
    Private Function replace(ByVal source As String)
        Dim s As String = source

        s = s.Replace("º", Chr(14))
        s = s.Replace("ä", Chr(19))
        ' A two-character token: byte 127, then "P".
        s = s.Replace("½", Chr(127) + "P")

        s = s.Replace("†", Chr(134))
        s = s.Replace("á", Chr(16))
        s = s.Replace("â", Chr(17))
        s = s.Replace("ã", Chr(18))
        s = s.Replace("ª", Chr(141))

        s = s.Replace("Ó", Chr(2))
        s = s.Replace("Ô", Chr(3))
        s = s.Replace("Õ", Chr(4))
        s = s.Replace("Ö", Chr(5))
        s = s.Replace("×", Chr(6))
        s = s.Replace("Ø", Chr(7))
        s = s.Replace("Ù", Chr(8))
        s = s.Replace("Ú", Chr(9))
        s = s.Replace("Û", Chr(10))
        s = s.Replace("Ü", Chr(11))

        s = s.Replace("à", Chr(15))

        ' Each trigonometric pattern includes its trailing space, as do the matching button labels
        ' in caracteres.
        s = s.Replace("sin› ", Chr(145))
        s = s.Replace("sin ", Chr(129))
        s = s.Replace("cos› ", Chr(146))
        s = s.Replace("cos ", Chr(130))
        s = s.Replace("tan› ", Chr(147))
        s = s.Replace("tan ", Chr(131))
        s = s.Replace("ln ", Chr(133))

        s = s.Replace("Lbl ", Chr(226))
        s = s.Replace("Goto ", Chr(236))

        s = s.Replace("GetKey", Chr(127) + Chr(143))

        s = s.Replace("Cls", Chr(209))
        ' Two-byte tokens share the first byte 247; the second byte picks the command.
        s = s.Replace("If ", Chr(247) + Chr(0))
        s = s.Replace("Then ", Chr(247) + Chr(1))
        s = s.Replace("Else ", Chr(247) + Chr(2))
        s = s.Replace("IfEnd", Chr(247) + Chr(3))
        s = s.Replace("For ", Chr(247) + Chr(4))
        s = s.Replace(" To ", Chr(247) + Chr(5))
        s = s.Replace("Step ", Chr(247) + Chr(6))
        s = s.Replace("Next", Chr(247) + Chr(7))
        s = s.Replace("LpWhile ", Chr(247) + Chr(11))
        s = s.Replace("While ", Chr(247) + Chr(8))
        s = s.Replace("WhileEnd", Chr(247) + Chr(9))
        s = s.Replace("Do", Chr(247) + Chr(10))
        s = s.Replace("Return", Chr(247) + Chr(12))
        s = s.Replace("Break", Chr(247) + Chr(13))
        s = s.Replace("Stop", Chr(247) + Chr(14))
        s = s.Replace("ClrText", Chr(247) + Chr(24))
        s = s.Replace("ClrGraph", Chr(247) + Chr(25))
        s = s.Replace("ClrList", Chr(247) + Chr(26))
        s = s.Replace("Text ", Chr(247) + Chr(165))
        s = s.Replace("AxesOn", Chr(247) + Chr(194))
        s = s.Replace("AxesOff", Chr(247) + Chr(210))
        'attention>> elements texts et chiffres, à suprimer is noms variables
        Return s
    End Function

    Private Function existpage(ByVal page As Integer)
        Dim s As String = ""
        For n As Integer = 0 To 8
            s = s & ligne(page, n)
        Next
        If s <> "" Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Private Sub compile(ByVal file As String)

        'creation programme fx et écriture
        Dim fprog As New StreamWriter(file, False, System.Text.Encoding.Unicode)
        ' Program lines end with CR LF, whatever the system's own line end.
        fprog.NewLine = vbCrLf
        ' Lbl A draws the menu: one Text line per non-empty page at row i*6-5, so page 1's title
        ' sits at row 1 and page 10's at row 55.
        fprog.WriteLine("Lbl A")
        fprog.WriteLine("Cls")
        For i As Integer = 1 To 10
            If existpage(i) = 1 Then
                ' Menu entry "[k]" shows the title ligne(0,k) and leads to page k+1.
                fprog.WriteLine("Text " & (i * 6 - 5).ToString & ",1," & """" & "[" & (i - 1).ToString & "] " & ligne(0, i - 1) & """")
            End If
        Next

        ' A starts at 0; the Lbl B loop then compares it against fixed key values, reads GetKey
        ' into A and repeats, and a match jumps to that page's label.
        fprog.WriteLine("0ºA")
        fprog.WriteLine("Lbl B")

        ' Page i jumps to Lbl i-1, and only pages with content get a test.
        If existpage(1) = 1 Then fprog.WriteLine("A=71äGoto 0")
        If existpage(2) = 1 Then fprog.WriteLine("A=72äGoto 1")
        If existpage(3) = 1 Then fprog.WriteLine("A=62äGoto 2")
        If existpage(4) = 1 Then fprog.WriteLine("A=52äGoto 3")
        If existpage(5) = 1 Then fprog.WriteLine("A=73äGoto 4")
        If existpage(6) = 1 Then fprog.WriteLine("A=63äGoto 5")
        If existpage(7) = 1 Then fprog.WriteLine("A=53äGoto 6")
        If existpage(8) = 1 Then fprog.WriteLine("A=74äGoto 7")
        If existpage(9) = 1 Then fprog.WriteLine("A=64äGoto 8")
        If existpage(10) = 1 Then fprog.WriteLine("A=54äGoto 9")

        fprog.WriteLine("GetKeyºA")
        fprog.WriteLine("Goto B")

        For i As Integer = 1 To 10
            If existpage(i) = 1 Then
                ' Each page's lines are drawn at rows 1, 7, …, 49 (j*6+1); empty lines are
                ' skipped, and the page ends by jumping to Lbl C.
                fprog.WriteLine("Lbl " + (i - 1).ToString)
                fprog.WriteLine("Cls")
                For j As Integer = 0 To 8
                    If ligne(i, j) <> "" Then fprog.WriteLine("Text " & (j * 6 + 1).ToString & ",1," & """" & ligne(i, j) & """")
                Next
                fprog.WriteLine("Goto C")
            End If
        Next

        ' Lbl C shows the footer at row 55 and waits in a GetKey loop until A equals 31, then
        ' returns to the menu at Lbl A.
        fprog.WriteLine("Lbl C")
        fprog.WriteLine("Text 55,1,""Press [exe] to go to menu""")
        fprog.WriteLine("A=31äGoto A")
        fprog.WriteLine("GetKeyºA")
        fprog.WriteLine("Goto C")


        fprog.Close()
        fprog.Dispose()

        'On ouvre le fichier en lecture afin d'afficher l'aperçu du programme
        Dim fread As New StreamReader(file, System.Text.Encoding.Unicode)
        ' The generated text is shown in progbox as a preview.
        progbox.Text = fread.ReadToEnd
        fread.Close()
        fread.Dispose()

    End Sub

    Private Sub btsaveprog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GénererLeFichierFXIToolStripMenuItem.Click, ToolStripButton1.Click
        'verfif if saved
        If saved <> 1 Then
            MsgBox("Veuiller enregistrer vôtre programme avant de générer le fichier FXI")
            If enregistre() <> 1 Then
                MsgBox("Le fichier FXI n'as pas été créé")
                Exit Sub
            End If
        End If

        progname = Path.GetFileNameWithoutExtension(filename)
        ' The default name is the file's base name cut to 8 characters; the dialog may return a
        ' longer one, which createfxi cuts again.
        If progname.Length > 8 Then progname = progname.Substring(0, 8)
        Dialog1.TextBox1.Text = progname

        If Dialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If Dialog1.TextBox1.Text = "" Then Exit Sub
        progname = Dialog1.TextBox1.Text
        compile(Application.StartupPath & "/temp.txt")
        ' The .FXI goes beside the saved file, with the last four characters of filename replaced.
        ' Example: "menu.ccr" gives "menu.FXI".
        createfxi(Application.StartupPath & "/temp.txt", filename.Substring(0, filename.Length - 4) & ".FXI", progname)
        If Dialog1.CheckBox1.Checked Then
            Dim Info As New System.Diagnostics.ProcessStartInfo(filename.Substring(0, filename.Length - 4) & ".FXI")
            ' Opens the new file with whatever program the shell associates with .FXI.
            System.Diagnostics.Process.Start(Info)

        End If

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Redrawing on each tick keeps the preview in step with ligne.
        PictureBox1.Refresh()
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        Dim g As Graphics = e.Graphics
        For i As Integer = 0 To 9
            If page = 0 Then
                ' Lines are 12 pixels apart, starting at y 1; on the menu page each title is
                ' prefixed with its index.
                g.DrawString("[" & i.ToString & "] " & ligne(page, i), txt(1).Font, Brushes.Black, 0, 1 + 12 * i)
            Else
                g.DrawString(ligne(page, i), txt(1).Font, Brushes.Black, 0, 1 + 12 * i)
                g.DrawString("Press [EXE] to go to menu", txt(1).Font, Brushes.Black, 0, 109)
            End If
        Next
    End Sub

    Private Sub btcopyprog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub btabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÀproposdeToolStripMenuItem.Click, ToolStripButton3.Click
        ' Show opens the box without blocking the editor.
        AboutBox1.Show()
    End Sub

    Private Sub btquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterToolStripMenuItem.Click
        Application.Exit()

    End Sub
End Class
