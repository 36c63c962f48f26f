<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test drives a real Form1 through its menus, tree and controls. Parallel runs are turned
''' off because the tests share Application.OpenForms, the font file in the startup folder and files
''' in the temp folder.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub StartShowsAnEmptyCourseWithItsLinesButtonsAndFont()
        ' The font file is deleted first, so finding it at the end shows that starting the form
        ' writes it.
        Dim fontfile As String = Path.Combine(Application.StartupPath, "FXI3 TT.ttf")
        File.Delete(fontfile)
        Using f = Shown()
            Dim txt = Lines(f)
            Assert.Equal(10, txt.Length)
            For i = 0 To 9
                Assert.True(f.Controls.Contains(txt(i)))
                Assert.Equal("Page " & i, txt(i).Text)
                Assert.Equal("Page " & i, f.Tree.Nodes(0).Nodes(i).Text)
            Next
            ' caracteres holds the button labels separated by '|'. The piece after the last bar
            ' gets no button, so only the first Length-1 labels are compared, in control order,
            ' with the visible buttons.
            Dim labels = CStr(Member(f, "caracteres")).Split("|"c)
            Dim shown = f.PanelBt.Controls.OfType(Of Button)().Where(Function(b) b.Visible).Select(Function(b) b.Text)
            Assert.Equal(labels.Take(labels.Length - 1), shown)
            Assert.True(File.Exists(fontfile))
            Assert.Equal("Sans Titre", f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NewCourseReplacesAnUnmodifiedOne()
        Using f = Shown()
            ' A page node is selected first, so the reset can be seen moving the selection back to
            ' the root.
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(1)
            Lines(f)(0).Text = "texte"
            ' With saved at 1, the New command is expected to go ahead without a dialog. It then
            ' restores the 'Page n' titles, empties the ligne table and sets saved back to 0.
            SetMember(f, "saved", 1)
            f.NouveauToolStripMenuItem.PerformClick()
            Assert.Same(f.Tree.Nodes(0), f.Tree.SelectedNode)
            Assert.Equal("Page 0", Lines(f)(0).Text)
            Assert.Equal("", CType(Member(f, "ligne"), String(,))(2, 0))
            Assert.Equal(0, Member(f, "saved"))
        End Using
    End Sub

    <Fact>
    Public Sub PagesKeepTheirLinesAndMenuTitlesNameTheTree()
        Using f = Shown()
            Dim txt = Lines(f)
            ' On the root node the ten boxes edit page titles, so typing in box 3 renames tree
            ' node 3 at once.
            txt(3).Text = "Chapitre"
            Assert.Equal("Chapitre", f.Tree.Nodes(0).Nodes(3).Text)
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(3)
            ' On a page node the boxes hold that page's lines. Box 9 becomes a fixed, disabled
            ' prompt, which leaves nine editable lines per page.
            Assert.Equal("", txt(0).Text)
            Assert.Equal("Press [EXE] to go to menu", txt(9).Text)
            Assert.False(txt(9).Enabled)
            txt(0).Text = "ligne un"
            txt(1).Text = "ligne deux"
            ' Moving to another page stores the current lines and loads that page's lines, which
            ' start empty.
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(4)
            Assert.Equal("", txt(0).Text)
            f.Tree.SelectedNode = f.Tree.Nodes(0)
            Assert.Equal("Page 9", txt(9).Text)
            Assert.True(txt(9).Enabled)
            ' Coming back to page 3 after visiting the root shows the lines typed earlier, so
            ' lines are kept per page across switches.
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(3)
            Assert.Equal({"ligne un", "ligne deux"}, {txt(0).Text, txt(1).Text})
        End Using
    End Sub

    <Fact>
    Public Sub ButtonInsertsItsCharacterAtTheCaretOfTheLastFocusedLine()
        Using f = Shown()
            Dim txt = Lines(f)
            txt(2).Text = "abc"
            txt(2).Focus()
            txt(2).SelectionStart = 1
            ' The click inserts at the caret of the box focused last, even though clicking a
            ' button can take focus. 'sin ' at position 1 of 'abc' gives 'asin bc', with the caret
            ' after the four inserted characters, at 1+4=5.
            f.PanelBt.Controls.OfType(Of Button)().First(Function(b) b.Text = "sin ").PerformClick()
            Assert.Equal("asin bc", txt(2).Text)
            Assert.Equal(5, txt(2).SelectionStart)
            Assert.Equal(1, Member(f, "modified"))
        End Using
    End Sub

    <Fact>
    Public Sub UpAndDownMoveBetweenLinesKeepingTheColumn()
        Using f = Shown()
            Dim txt = Lines(f)
            txt(4).Focus()
            txt(4).SelectionStart = 3
            ' OnKeyDown is protected, so it is raised through reflection. Down from column 3 of
            ' box 4 focuses box 5 with the caret still at 3.
            Run(txt(4), "OnKeyDown", New KeyEventArgs(Keys.Down))
            Assert.True(txt(5).Focused)
            Assert.Equal(3, txt(5).SelectionStart)
            Run(txt(5), "OnKeyDown", New KeyEventArgs(Keys.Up))
            Run(txt(4), "OnKeyDown", New KeyEventArgs(Keys.Up))
            Assert.True(txt(3).Focused)
            txt(0).Focus()
            ' Up on the first box has no line above it, so focus stays where it is.
            Run(txt(0), "OnKeyDown", New KeyEventArgs(Keys.Up))
            Assert.True(txt(0).Focused)
        End Using
    End Sub

    <Fact>
    Public Sub PreviewDrawsTheLinesOfThePage()
        Using f = Shown()
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(0)
            Dim before = Ink(f.PictureBox1)
            Lines(f)(2).Text = "WWWWWWWWWW"
            Assert.True(Ink(f.PictureBox1) > before)
        End Using
    End Sub

    ' Dark pixels on the preview, as the timer repaints it.
    Private Function Ink(box As PictureBox) As Integer
        Using bmp As New Drawing.Bitmap(box.Width, box.Height)
            box.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, box.Width, box.Height))
            Dim n As Integer
            For x = 0 To bmp.Width - 1
                For y = 0 To bmp.Height - 1
                    ' GetBrightness runs from 0 to 1. Only pixels below 0.3 count as ink, so
                    ' lighter anti-aliased edges are ignored.
                    If bmp.GetPixel(x, y).GetBrightness() < 0.3 Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

    <Fact>
    Public Sub SavedCourseOpensBackLineForLineAndPageForPage()
        ' One form writes the file and a fresh form reads it, so everything checked afterwards
        ' comes from the file alone.
        Dim file As String = Path.Combine(Path.GetTempPath(), "cours.ccr")
        Using f = Shown()
            Dim txt = Lines(f)
            txt(0).Text = "Intro"
            ' Selecting page 9 stores the root titles, with 'Intro' as title 0. Box 8 is then the
            ' last editable line of page 9.
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(9)
            txt(8).Text = "fin"
            ' What the save dialog hands on.
            SetMember(f, "filename", file)
            SetMember(f, "saved", 1)
            ' With filename already set and saved at 1, Enregistrer is expected to write to that
            ' name without opening a dialog.
            f.EnregistrerToolStripMenuItem.PerformClick()
        End Using
        Using f = Shown()
            SetMember(f, "filename", file)
            ' Page 9 is selected before opening, so the test can see that loading moves the
            ' selection back to the root.
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(9)
            Run(f, "open")
            ' The window title becomes the file name without its folder or .ccr extension.
            Assert.Equal("cours", f.Text)
            Assert.Same(f.Tree.Nodes(0), f.Tree.SelectedNode)
            Assert.Equal("Intro", Lines(f)(0).Text)
            Assert.Equal("Intro", f.Tree.Nodes(0).Nodes(0).Text)
            f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(9)
            Assert.Equal("fin", Lines(f)(8).Text)
            Assert.Equal(1, Member(f, "saved"))
        End Using
    End Sub

    <Fact>
    Public Sub FileThatIsNotACourseLeavesNoNameToSaveOver()
        Dim file As String = Path.Combine(Path.GetTempPath(), "pas un cours.ccr")
        IO.File.WriteAllText(file, "pas un cours")
        ' This timer ticks on the UI thread, so it fires inside the error message's modal loop and
        ' closes the message. Without it, open would never return.
        Using f = Shown(), closer As New Timer With {.Interval = 200}
            Lines(f)(0).Text = "Intro"
            SetMember(f, "saved", 1)
            SetMember(f, "filename", file)
            ' Closes the error message as a user would.
            AddHandler closer.Tick, Sub()
                                        ' ToArray copies the list first, because closing a form
                                        ' changes Application.OpenForms during the loop.
                                        For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(o) o.Modal).ToArray()
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            Run(f, "open")
            ' After the failure the course is reset and filename no longer names the bad file, so
            ' a later save cannot overwrite it.
            Assert.Equal(0, Member(f, "saved"))
            Assert.NotEqual(file, Member(f, "filename"))
            Assert.Equal("Page 0", Lines(f)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsAndClosesWithOk()
        Using f = Shown()
            f.ÀproposdeToolStripMenuItem.PerformClick()
            ' Single fails the test unless exactly one about box is open. The box is modeless, so
            ' PerformClick has already returned.
            Dim about = Application.OpenForms.OfType(Of CasiosCours.AboutBox1)().Single()
            Assert.True(about.Visible)
            about.OKButton.PerformClick()
            ' Closing a form that was shown modeless disposes it.
            Assert.True(about.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub QuitClosesTheWindow()
        ' There is no Using here because the quit command closes the form itself, and a closed
        ' form is no longer Visible.
        Dim f = Shown()
        f.QuitterToolStripMenuItem.PerformClick()
        Assert.False(f.Visible)
    End Sub
End Class
