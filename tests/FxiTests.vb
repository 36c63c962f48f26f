''' <summary>
''' Checks the menu command that compiles a course into calculator program text and an .FXI file.
''' SavedCourse builds a course through the form's own tree and line boxes, points it at a temp .ccr
''' path and deletes any old .FXI. Answer hooks Dialog1's default instance so that, the next time
''' the dialog becomes visible, it records the offered name, optionally replaces it and clicks OK or
''' Annuler. Answer must be called before the menu click, because the dialog is modal and the click
''' returns only after the dialog closes.
''' </summary>
Public Class FxiTests

    Private ReadOnly course As String = Path.Combine(Path.GetTempPath(), "exemple1234.ccr")
    Private ReadOnly fxi As String = Path.Combine(Path.GetTempPath(), "exemple1234.FXI")

    ' A saved course: a menu title for page 1, a line on pages 1 and 3, the other pages empty.
    Private Function SavedCourse() As CasiosCours.Form1
        Dim f = Shown()
        Dim txt = Lines(f)
        txt(0).Text = "Intro"
        f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(0)
        txt(0).Text = "Bonjour"
        ' Page 1 is passed over with no lines; page 2 then gets 'xÛ' on its second line.
        f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(1)
        f.Tree.SelectedNode = f.Tree.Nodes(0).Nodes(2)
        txt(1).Text = "xÛ"
        SetMember(f, "filename", course)
        SetMember(f, "saved", 1)
        File.Delete(fxi)
        Return f
    End Function

    ' Answers Dialog1 once, the way a user would, and gives back the name it was shown with.
    Private Function Answer(name As String, ok As Boolean) As Func(Of String)
        Dim d = CasiosCours.My.MyProject.Forms.Dialog1
        Dim shownName As String = Nothing
        Dim h As EventHandler = Nothing
        h = Sub()
                If Not d.Visible Then Return
                ' The handler removes itself so that it answers only one showing. The Visible
                ' check skips the change raised when the dialog hides.
                RemoveHandler d.VisibleChanged, h
                shownName = d.TextBox1.Text
                If name IsNot Nothing Then d.TextBox1.Text = name
                If ok Then d.OK_Button.PerformClick() Else d.Cancel_Button.PerformClick()
            End Sub
        AddHandler d.VisibleChanged, h
        Return Function() shownName
    End Function

    <Fact>
    Public Sub GeneratesTheCompiledProgramAsAnFxiFile()
        Using f = SavedCourse()
            Dim shownName = Answer(Nothing, True)
            f.GénererLeFichierFXIToolStripMenuItem.PerformClick()
            ' For the course file 'exemple1234.ccr' the dialog is expected to offer 'exemple1'.
            Assert.Equal("exemple1", shownName())

            ' The menu lists only pages 0 and 2, which have lines. Page 0 is shown by its title
            ' and page 2 by its default name. Each page ends at label C, which waits for a key
            ' before going back to label A.
            Assert.Equal(String.Join(vbCrLf, {"Lbl A", "Cls",
                "Text 1,1,""[0] Intro""", "Text 13,1,""[2] Page 2""",
                "0ºA", "Lbl B", "A=71äGoto 0", "A=62äGoto 2", "GetKeyºA", "Goto B",
                "Lbl 0", "Cls", "Text 1,1,""Bonjour""", "Goto C",
                "Lbl 2", "Cls", "Text 7,1,""xÛ""", "Goto C",
                "Lbl C", "Text 55,1,""Press [exe] to go to menu""", "A=31äGoto A", "GetKeyºA", "Goto C", ""}),
                f.progbox.Text)

            Dim raw = File.ReadAllBytes(fxi)
            Dim table = CType(Member(f, "dectofxi"), Integer())
            ' Each raw byte is mapped through the form's dectofxi table, so the checks below can
            ' be written as characters.
            Dim text = New String(raw.Select(Function(b) ChrW(table(b))).ToArray())
            ' 171 characters of program text after the keywords are replaced, one byte each.
            Dim length As Integer = 171
            Assert.Equal(1023 + length, raw.Length)
            Assert.StartsWith(ChrW(213) & ChrW(215) & ChrW(31) & "FX-INTERFACE - YELLOW COMPUTING", text)
            Assert.Equal(ChrW(8) & "exemple1", text.Substring(876, 9))
            Assert.Equal(length + 49, AscW(text(965)) + 256 * AscW(text(966)))
            Assert.Equal(length + 3, ((AscW(text(973)) * 256 + AscW(text(974))) * 256 + AscW(text(975))) * 256 + AscW(text(976)))
            Assert.StartsWith(ChrW(226) & "A" & vbCr & ChrW(209) & vbCr, text.Substring(1015))
            Assert.Contains("x" & ChrW(10) & """", text)
            ' Lbl (226) and the closing 255 and zeros, through the character table.
            Assert.Equal(5, CInt(raw(1015)))
            ' The last eight bytes are compared raw, before the table is applied.
            Assert.Equal({24, 231, 231, 231, 231, 231, 231, 231}, raw.Skip(raw.Length - 8).Select(Function(b) CInt(b)))
        End Using
    End Sub

    <Fact>
    Public Sub CancelOrAnEmptyNameWritesNoFile()
        Using f = SavedCourse()
            Answer(Nothing, False)
            f.GénererLeFichierFXIToolStripMenuItem.PerformClick()
            Assert.False(File.Exists(fxi))
            Answer("", True)
            f.GénererLeFichierFXIToolStripMenuItem.PerformClick()
            Assert.False(File.Exists(fxi))
        End Using
    End Sub
End Class
