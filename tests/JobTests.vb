''' <summary>
''' One test for each job a user starts, then the rules those jobs rest on. The forms are driven
''' through their own controls; modal windows are answered by a timer on the same thread.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' One book with two attributes, id 5 and lang en, and the title text Dune. Several expected
    ''' results below are built from exactly these values, e.g. "//book/@*" yields 5 then en.
    ''' </summary>
    Private Const Library As String = "<library><book id=""5"" lang=""en""><title>Dune</title></book></library>"

    ' The designer's WithEvents fields compile to private properties.
    Private Shared Function Part(ByVal owner As Object, ByVal name As String) As Object
        ' Looks the member up as a non-public instance property by name. A name that does not
        ' match makes GetProperty return Nothing, so GetValue then throws a NullReferenceException
        ' instead of a clear failure.
        Return owner.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(owner, Nothing)
    End Function

    Private Shared Sub Click(ByVal owner As Object, ByVal name As String)
        ' PerformClick raises the item's Click handler synchronously, as a user click would. A
        ' member that is not a ToolStripItem fails the DirectCast.
        DirectCast(Part(owner, name), ToolStripItem).PerformClick()
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Depth-first, each control followed by all of its descendants. The parent itself is not
        ' included: a form holding a panel with a button yields panel, then button.
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ' Runs action; each modal window it opens is handed to answer, which must close it.
    ' Returns the caption of the last one.
    Private Shared Function AnswerModal(ByVal action As Action, ByVal answer As Action(Of Form)) As String
        ' Stays Nothing when no modal window appears before action returns.
        Dim caption As String = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       ' The Tick handler runs on the UI thread from whichever
                                       ' message loop is pumping, including the one a modal
                                       ' ShowDialog runs, so it fires while action is blocked.
                                       ' ToArray takes a snapshot because answer closes forms and
                                       ' changes OpenForms during the loop.
                                       For Each modal In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray()
                                           caption = modal.Text
                                           answer(modal)
                                       Next
                                   End Sub
            timer.Start()
            ' Blocks for as long as any modal window it opens stays open; answer must close each
            ' one or the test hangs.
            action()
        End Using
        ' Disposing the timer at End Using stops further ticks, so later modals in the same test
        ' are not answered by this handler.
        Return caption
    End Function

    Private Shared Function MessageOf(ByVal action As Action) As String
        ' Closing without pressing a button is enough to dismiss a message box; its title is what
        ' comes back.
        Return AnswerModal(action, Sub(box) box.Close())
    End Function

    Private Shared Function WriteXml(ByVal xml As String) As String
        ' A fresh GUID name per call, so tests never share a file. The files are left in the temp
        ' folder.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        IO.File.WriteAllText(path, xml)
        Return path
    End Function

    ' File > Open..., typing the path into the dialog's File name box (it has the focus) and clicking
    ' Open. A message box that follows is closed; its caption is returned.
    Private Shared Function OpenFile(ByVal main As frmXmlPathfinder, ByVal path As String) As String
        ' The dialog's caption is returned when the file loads; when a message box follows, it is
        ' closed by the same handler and its caption is returned instead.
        Return AnswerModal(Sub() Click(main, "tspOpen"),
                           Sub(dialog)
                               ' The mnemonic "&" is stripped, so a button labelled "&Open" still
                               ' matches. A message box has no Open button and is simply closed.
                               Dim open As Button = AllControls(dialog).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                               If open Is Nothing OrElse dialog.ActiveControl Is Nothing Then
                                   dialog.Close()
                                   Return
                               End If
                               ' Relies on the focused control being the File name box when the
                               ' dialog first ticks.
                               dialog.ActiveControl.Text = path
                               open.PerformClick()
                           End Sub)
    End Function

    Private Shared Function Opened(ByVal xml As String) As frmXmlPathfinder
        ' Shown before opening, like the other tests that open a file. The caller owns the form
        ' and must dispose it.
        Dim main As New frmXmlPathfinder
        main.Show()
        OpenFile(main, WriteXml(xml))
        Return main
    End Function

    Private Shared Function Tree(ByVal main As frmXmlPathfinder) As TreeView
        Return DirectCast(Part(main, "treeXml"), TreeView)
    End Function

    ' Selects the node at a path under #document, as a click in the tree does.
    Private Shared Sub SelectNode(ByVal main As frmXmlPathfinder, ByVal path As String)
        ' Nodes(0) is the #document root. Each segment must equal a child's text exactly, e.g.
        ' "library/book/@id" steps library, book, @id; First throws if one is missing.
        Dim node As TreeNode = Tree(main).Nodes(0)
        For Each name As String In path.Split("/"c)
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = name)
        Next
        ' Setting SelectedNode raises the tree's selection events, as a click does.
        Tree(main).SelectedNode = node
    End Sub

    Private Shared Function Copied(ByVal main As frmXmlPathfinder, ByVal path As String, ByVal menuItem As String) As String
        ' Cleared first, so text left on the clipboard cannot pass a test when the menu item
        ' copies nothing; GetText then returns an empty string.
        Clipboard.Clear()
        SelectNode(main, path)
        Click(main, menuItem)
        Return Clipboard.GetText()
    End Function

    ' Types an expression in frmTest, chooses the result form, clicks Test and reads the results.
    Private Shared Function RunExpression(ByVal test As frmTest, ByVal expression As String, ByVal form As String) As String
        DirectCast(Part(test, "txtTestExpression"), TextBox).Text = expression
        DirectCast(Part(test, form), RadioButton).Checked = True
        DirectCast(Part(test, "btnTest"), Button).PerformClick()
        Return DirectCast(Part(test, "rtbResults"), RichTextBox).Text
    End Function

    ' Starts the program as its Sub Main does and hands the main window to act at the first tick.
    ' Returns False when the program still runs at the next tick; it is then closed.
    Private Shared Function RunProgram(ByVal act As Action(Of frmXmlPathfinder)) As Boolean
        Dim ended As Boolean = True
        Dim ticks As Integer = 0
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ticks += 1
                                       ' First throws if the program has not shown its main window
                                       ' by this tick.
                                       Dim main As frmXmlPathfinder = Application.OpenForms.OfType(Of frmXmlPathfinder).First()
                                       If ticks = 1 Then
                                           act(main)
                                       Else
                                           ' A second tick only happens while Sub Main's message
                                           ' loop still runs. The window is closed so the entry
                                           ' point can return.
                                           ended = False
                                           main.Close()
                                       End If
                                   End Sub
            timer.Start()
            ' Sub Main runs on this thread and returns only when its message loop ends; the timer
            ' ticks inside that loop.
            GetType(frmXmlPathfinder).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        End Using
        Return ended
    End Function

    <Fact>
    Public Sub StartShowsMainWindowWithMenusAndEmptyTree()
        Dim seen As String = Nothing
        RunProgram(Sub(main)
                       ' Window title, top-level menu texts in order and the root node count,
                       ' joined by "|".
                       seen = main.Text & "|" & String.Join(",", DirectCast(Part(main, "menuStrip1"), MenuStrip).Items.Cast(Of ToolStripItem).Select(Function(i) i.Text)) & "|" & Tree(main).Nodes.Count
                       main.Close()
                   End Sub)
        Assert.Equal("XML Pathfinder|&File,Test Expression,&Help|0", seen)
    End Sub

    <Fact>
    Public Sub OpenShowsTreeAndTitle()
        Dim path As String = WriteXml(Library)
        Using main As New frmXmlPathfinder
            main.Show()
            OpenFile(main, path)
            Dim document As TreeNode = Tree(main).Nodes(0)
            Assert.Equal("#document", document.Text)
            Assert.Equal("library", document.Nodes(0).Text)
            ' The title carries the full path of the file that was opened.
            Assert.Equal("XML Pathfinder - " & path, main.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SelectingANodeShowsItsPathAndType()
        Using main As frmXmlPathfinder = Opened(Library)
            SelectNode(main, "library/book/@id")
            Assert.Equal("Selected Path: //library/book/@id", DirectCast(Part(main, "statusPath"), ToolStripItem).Text)
            ' Trim lets the status text carry padding around the words.
            Assert.Equal("Selected Type: Attribute", DirectCast(Part(main, "statusType"), ToolStripItem).Text.Trim())
        End Using
    End Sub

    <Fact>
    Public Sub CopyNodeText()
        Using main As frmXmlPathfinder = Opened(Library)
            ' The last segment is the text node under title, so the copied value is its text.
            Assert.Equal("Dune", Copied(main, "library/book/title/Dune", "copyTextToClipboardToolStripMenuItem"))
        End Using
    End Sub

    <Fact>
    Public Sub CopyPathToQueryAnAttribute_OrThePlainPathWithoutOne()
        Using main As frmXmlPathfinder = Opened("<library><book id=""5"" mail=""ann@example.com""><title>Dune</title><author>someone.long@example.com</author></book></library>")
            ' Selecting an attribute's value node copies the element path with a predicate built
            ' from the attribute name and that value.
            Assert.Equal("//library/book[@id='5']", Copied(main, "library/book/@id/5", "copyFullPathToolStripMenuItem"))
            Assert.Equal("//library/book/title", Copied(main, "library/book/title", "copyFullPathToolStripMenuItem"))
            ' The attribute itself, and an "@" inside a value or a text, which is no attribute.
            Assert.Equal("//library/book[@id='KeyValueHere']", Copied(main, "library/book/@id", "copyFullPathToolStripMenuItem"))
            ' The "@" comes inside the attribute value, and the predicate still uses only the
            ' attribute name mail.
            Assert.Equal("//library/book[@mail='ann@example.com']", Copied(main, "library/book/@mail/ann@example.com", "copyFullPathToolStripMenuItem"))
            Assert.Equal("//library/book/author/someone.long@example.com", Copied(main, "library/book/author/someone.long@example.com", "copyFullPathToolStripMenuItem"))
        End Using
    End Sub

    <Fact>
    Public Sub CopyPathExactly()
        Using main As frmXmlPathfinder = Opened(Library)
            ' As-is copies the tree path unchanged, only prefixed with "//".
            Assert.Equal("//library/book/@id/5", Copied(main, "library/book/@id/5", "copyFullPathAsIsToolStripMenuItem"))
        End Using
    End Sub

    <Fact>
    Public Sub OpenTestWindow_OnlyAfterAFileIsOpened()
        Using main As New frmXmlPathfinder
            ' The main window is never shown here; the item shows a message box titled Invalid
            ' File while no file is open.
            Assert.Equal("Invalid File", MessageOf(Sub() Click(main, "tspOpenTest")))
            Dim path As String = WriteXml(Library)
            OpenFile(main, path)
            Click(main, "tspOpenTest")
            ' The test window is not modal. Single fails if none or more than one is open.
            Using test As frmTest = Application.OpenForms.OfType(Of frmTest).Single()
                Assert.Equal("Testing - " & path, test.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub RunExpressionThenClose()
        Dim test As New frmTest(WriteXml(Library))
        test.Show()
        ' "//book/@*" selects both attributes; Value only writes each value on its own line, 5
        ' then en.
        Assert.Equal("5" & Environment.NewLine & "en" & Environment.NewLine, RunExpression(test, "//book/@*", "optValueOnly"))
        DirectCast(Part(test, "btnClose"), Button).PerformClick()
        ' Clicking Close both closes and disposes the window.
        Assert.True(test.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpOpensHelpWindow()
        Using main As New frmXmlPathfinder
            Click(main, "tspOpenHelp")
            Using help As frmHelp = Application.OpenForms.OfType(Of frmHelp).Single()
                ' The help window must hold exactly one TextBox, whose text mentions the Open Test
                ' Window item.
                Assert.Contains("Open Test Window", AllControls(help).OfType(Of TextBox).Single().Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        ' True only if the Exit click ends Sub Main before the timer's second tick.
        Assert.True(RunProgram(Sub(main) Click(main, "tspExit")))
    End Sub

    <Fact>
    Public Sub Tree_EachNodeTypeHasItsTextTagAndImage_AttributesBeforeChildren()
        ' One of each node kind: declaration, comment, element with an attribute, empty element,
        ' text and CDATA.
        Using main As frmXmlPathfinder = Opened("<?xml version=""1.0""?><!--note--><r a=""1""><b/>t<![CDATA[c]]></r>")
            Dim lines As New List(Of String)
            ' Recursive pre-order walk; the lambda calls walk through the variable, which is
            ' already assigned when it first runs.
            Dim walk As Action(Of TreeNodeCollection) = Sub(nodes)
                                                            For Each node As TreeNode In nodes
                                                                lines.Add(node.Text & ":" & CStr(node.Tag) & ":" & node.ImageIndex)
                                                                walk(node.Nodes)
                                                            Next
                                                        End Sub
            walk(Tree(main).Nodes)
            ' Under r, the attribute @a and its Text child come before b. #document and the xml
            ' declaration have an empty Tag and ImageIndex -1.
            Assert.Equal({"#document::-1", "xml::-1", "note:Comment:5", "r:Element:1", "@a:Attribute:2", "1:Text:3",
                          "b:Element:1", "t:Text:3", "c:CDATA:4"}, lines)
        End Using
    End Sub

    <Fact>
    Public Sub Open_CancelChangesNothing_AFileThatDoesNotParseLeavesTheTreeEmpty()
        Using main As frmXmlPathfinder = Opened(Library)
            Dim title As String = main.Text
            ' Closing the Open dialog without a path acts as Cancel: the title and the single root
            ' node stay.
            MessageOf(Sub() Click(main, "tspOpen"))
            Assert.Equal(title, main.Text)
            Assert.Equal(1, Tree(main).Nodes.Count)

            ' An unclosed root element fails to parse. The error box caption is returned and the
            ' tree is left empty.
            Assert.Equal("Error Opening XML File", OpenFile(main, WriteXml("<library>")))
            Assert.Equal(0, Tree(main).Nodes.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Test_InnerAndOuterXml_AndAMalformedExpression()
        Using test As New frmTest(WriteXml(Library))
            test.Show()
            Assert.Equal("Dune" & Environment.NewLine, RunExpression(test, "//title", "optInnerXml"))
            Assert.Equal("<title>Dune</title>" & Environment.NewLine, RunExpression(test, "//title", "optOuterXml"))
            Dim results As String = Nothing
            ' results is assigned only after the error box is closed and RunExpression returns; an
            ' expression that does not parse leaves the results box empty.
            Assert.Equal("XPath Error", MessageOf(Sub() results = RunExpression(test, "//book[", "optOuterXml")))
            Assert.Equal("", results)
        End Using
    End Sub
End Class
