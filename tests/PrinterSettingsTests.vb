<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the dialog under Xvfb against the CUPS queues. The plug-in's settings path has no folders
' under Mono: each .cfg is a file of that whole name in the working directory.
Public Class PrinterSettingsTests
    ''' <summary>
    ''' The form builds its file names from this same path, so the tests delete, create and read
    ''' exactly the .cfg files that the form checks on load and writes on save.
    ''' </summary>
    Private Const Folder As String = "H:\tssettings\PrinterConfig\"
    ''' <summary>
    ''' Both OrderBy and SortNodes compare with the culture-sensitive default string comparison, so
    ''' this list is the order the tree should show after loading.
    ''' </summary>
    Private ReadOnly Printers As List(Of String) = PrinterSettings.InstalledPrinters.Cast(Of String)().OrderBy(Function(p) p).ToList()
    ''' <summary>
    ''' Read the same way as DefaultPrinterName and Word's first ActivePrinter, so it is both the
    ''' node the form should preselect and the printer Word must end up with again.
    ''' </summary>
    Private ReadOnly DefaultPrinter As String = New PrinterSettings().PrinterName
    ' A printer that is not the default, so that choosing it in the tree changes Word's printer.
    Private ReadOnly Chosen As String = Printers.FirstOrDefault(Function(p) p <> DefaultPrinter)

    Sub New()
        ' xUnit builds a new instance for each test, so every test starts with no settings file
        ' and every node at image 1; File.Delete ignores files that are missing.
        Printers.ForEach(Sub(p) File.Delete(Folder & p & ".cfg"))
    End Sub

    Private Shared Function Tree(ByVal oForm As Form) As TreeView
        ' Find indexes the first match, so a missing control throws, and Driver records that as a
        ' failed step.
        Return Driver.Find(Of TreeView)(oForm, "tvPrinters")
    End Function

    ' Selects the printer in the tree and clicks "Weiter...".
    Private Shared Sub Weiter(ByVal oForm As Form, ByVal Printer As String)
        ' First throws if the printer is not listed; setting SelectedNode raises AfterSelect,
        ' which resets the step markers before Button1 opens the page setup dialogs.
        Tree(oForm).SelectedNode = Tree(oForm).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = Printer)
        Driver.Find(Of Button)(oForm, "Button1").PerformClick()
    End Sub

    Private Shared Sub CloseWindow(ByVal oForm As Form)
        Driver.Find(Of Button)(oForm, "Button2").PerformClick()
    End Sub

    <Fact>
    Sub ListsPrintersSortedWithDefaultSelectedAndMarksSettings()
        ' The load only checks that the file exists, so an empty file is enough; after sorting
        ' this printer is node 0, giving images {0,1,1} for three printers.
        File.WriteAllText(Folder & Printers(0) & ".cfg", "")
        Dim oWord As New Word.Application()
        Dim texts As List(Of String) = Nothing, images As List(Of Integer) = Nothing, selected As String = Nothing
        Dim oPlugin = New Driver().Add("Druckerdefinitionen",
            Sub(f)
                texts = Tree(f).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToList()
                images = Tree(f).Nodes.Cast(Of TreeNode)().Select(Function(n) n.ImageIndex).ToList()
                selected = Tree(f).SelectedNode.Text
                CloseWindow(f)
            End Sub).Run(oWord)

        Assert.True(Printers.Count >= 2, "CUPS-Warteschlangen fehlen")
        Assert.Equal(Printers, texts)
        Assert.Equal({0}.Concat(Enumerable.Repeat(1, Printers.Count - 1)), images)
        Assert.Equal(DefaultPrinter, selected)
        ' The new Word had no documents, so the form's constructor added exactly one.
        Assert.Equal(1, oWord.Documents.Count)
        Assert.Equal(0, oPlugin.ErrorCode)
        Assert.Equal("Keine Fehler", oPlugin.ErrorMessage)
    End Sub

    <Fact>
    Sub SortNodesSortsBothWays()
        ' The tree is never shown; SortNodes takes any TreeNodeCollection, and the driver only
        ' supplies a form to call it on.
        Dim oTree As New TreeView()
        oTree.Nodes.AddRange({"c", "a", "d", "b"}.Select(Function(s) New TreeNode(s)).ToArray())
        Dim descending As String = Nothing, ascending As String = Nothing
        Dim Texts = Function() String.Concat(oTree.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Call New Driver().Add("Druckerdefinitionen",
            Sub(f)
                CType(f, frmPrinterSettings).SortNodes(oTree.Nodes, False)
                descending = Texts()
                CType(f, frmPrinterSettings).SortNodes(oTree.Nodes)
                ascending = Texts()
                CloseWindow(f)
            End Sub).Run(New Word.Application())
        Assert.Equal("dcba", descending)
        Assert.Equal("abcd", ascending)
    End Sub

    <Fact>
    Sub FailureToOpenReachesTheHost()
        Dim oPlugin As PluginAPI.IPlugin = New Plugin()
        ' With Nothing as Word, the form's constructor throws on its first use of the application;
        ' the expected message comes from the same NullReferenceException raised directly.
        oPlugin.Start(Nothing, "PrinterSettings", Nothing)
        Assert.Equal(-1, oPlugin.ErrorCode)
        Assert.Equal(Assert.Throws(Of NullReferenceException)(Sub() CType(Nothing, Word.Application).Documents.Add()).Message, oPlugin.ErrorMessage)
    End Sub

    <Fact>
    Sub WeiterRecordsTraysAndAChangeOfPrinterClearsSteps()
        Dim oWord As New Word.Application()
        Dim steps As String = Nothing, afterChange As String = Nothing, image As Integer = -1, imageAgain As Integer = -1, dialogPrinter As String = Nothing
        ' Records Word's printer while the dialog is open, when Button1_Click has switched it to
        ' the chosen printer, then enters both trays and confirms.
        Dim Answer = Sub(f As Form, first As Integer, other As Integer)
                         dialogPrinter = oWord.ActivePrinter
                         Driver.Find(Of NumericUpDown)(f, "ErsteSeite").Value = first
                         Driver.Find(Of NumericUpDown)(f, "RestlicheSeiten").Value = other
                         CType(f.AcceptButton, Button).PerformClick()
                     End Sub
        Dim Shown = Function(f As Form) String.Join(",", {"OK2", "NOK2", "OK3", "NOK3"}.Select(Function(n) Driver.Find(Of PictureBox)(f, n).Visible))
        ' The first dialog gives the letterhead and plain-paper trays 1 and 2, the second gives
        ' manual feed and envelope trays 4 and 5, so the file must read 1,2,4,5.
        Call New Driver().Add("Druckerdefinitionen",
            Sub(f) Weiter(f, Chosen)).Add("Seite einrichten", Sub(f) Answer(f, 1, 2)) _
            .Add("Seite einrichten", Sub(f) Answer(f, 4, 5)) _
            .Add("Druckerdefinitionen",
            Sub(f)
                steps = Shown(f)
                image = Tree(f).SelectedNode.ImageIndex
                ' Setting SelectedNode raises AfterSelect when the node changes, which marks steps
                ' 2 and 3 as not done again.
                Tree(f).SelectedNode = Tree(f).Nodes(1)
                afterChange = Shown(f)
                CloseWindow(f)
            End Sub).Run(oWord)
        ' A fresh form checks that the mark now comes from the saved file on load, not only from
        ' the image that was set in memory.
        Call New Driver().Add("Druckerdefinitionen",
            Sub(f)
                imageAgain = Tree(f).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = Chosen).ImageIndex
                CloseWindow(f)
            End Sub).Run(New Word.Application())

        ' WriteLine writes an Integer without quotes and ends each call with a line break, so each
        ' tray is one plain line.
        Assert.Equal({"1", "2", "4", "5"}, File.ReadAllLines(Folder & Chosen & ".cfg"))
        Assert.Equal("True,False,True,False", steps)
        Assert.Equal(0, image)
        Assert.Equal("False,True,False,True", afterChange)
        Assert.Equal(0, imageAgain)
        Assert.Equal(Chosen, dialogPrinter)
        Assert.Equal(DefaultPrinter, oWord.ActivePrinter)
    End Sub

    <Fact>
    Sub CancelledPageSetupRecordsNothing()
        Dim oWord As New Word.Application()
        Dim Shown = Function(f As Form) String.Join(",", {"OK2", "OK3"}.Select(Function(n) Driver.Find(Of PictureBox)(f, n).Visible))
        Dim afterFirst As String = Nothing, afterSecond As String = Nothing, saved As Boolean = True, wordPrinter As String = Nothing
        Call New Driver().Add("Druckerdefinitionen",
            Sub(f) Weiter(f, Chosen)).Add("Seite einrichten", Sub(f) CType(f.CancelButton, Button).PerformClick()) _
            .Add("Druckerdefinitionen",
            Sub(f)
                afterFirst = Shown(f)
                wordPrinter = oWord.ActivePrinter
                Weiter(f, Chosen)
            End Sub).Add("Seite einrichten", Sub(f) CType(f.AcceptButton, Button).PerformClick()) _
            .Add("Seite einrichten", Sub(f) CType(f.CancelButton, Button).PerformClick()) _
            .Add("Druckerdefinitionen",
            Sub(f)
                afterSecond = Shown(f)
                ' Either a file or a node marked at image 0 would show that SaveSettings ran.
                saved = File.Exists(Folder & Chosen & ".cfg") OrElse Tree(f).SelectedNode.ImageIndex = 0
                CloseWindow(f)
            End Sub).Run(oWord)

        Assert.Equal("False,False", afterFirst)
        Assert.Equal(DefaultPrinter, wordPrinter)
        ' The accepted first dialog shows OK2; cancelling the second leaves OK3 hidden and returns
        ' before SaveSettings, with Word's printer restored.
        Assert.Equal("True,False", afterSecond)
        Assert.False(saved)
        Assert.Equal(DefaultPrinter, oWord.ActivePrinter)
    End Sub
End Class
