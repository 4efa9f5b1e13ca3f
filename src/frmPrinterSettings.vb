' A Windows Forms dialog that lists the installed printers in a tree and marks those that already
' have a saved tray configuration. For the selected printer, it records four tray numbers by
' showing Word's page setup dialog twice. The Word application passed to the constructor is used
' throughout. Its active printer is switched to the selected node while the dialogs are open and
' restored afterwards. The trays are written to a per-printer .cfg file under a fixed folder, and
' whether that file exists decides each node's icon on load.
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Public Class frmPrinterSettings

    ''' <summary>
    ''' These four tray values come from Word's PageSetup, and SaveSettings writes them in this
    ''' order: logo, normal, manual, envelope.
    ''' </summary>
    Private LogoTray As Integer = 0
    Private NormalTray As Integer = 0
    Private ManualTray As Integer = 0
    Private EnvelopeTray As Integer = 0
    ''' <summary>
    ''' The printer name is appended directly to this path, so it has to end with a backslash.
    ''' </summary>
    Private Filepath As String = "H:\tssettings\PrinterConfig\"
    Private p_WDapp As Word.Application

    Public Sub New(ByRef a_wdapp As Object)

        MyBase.New()
        InitializeComponent()
        p_WDapp = a_wdapp

        ' The button handler later reads PageSetup from ActiveDocument, so at least one document
        ' has to be open.
        If p_WDapp.Documents.Count = 0 Then
            'Es ist kein Dokument offen, also wird ein neues Dokument angelegt
            p_WDapp.Documents.Add()
        End If


    End Sub

    Private Sub frmPrinterSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim printername As String
        Dim index As Integer = 0
        For Each printername In PrinterSettings.InstalledPrinters
            Dim tnode As New TreeNode
            tnode.Text = printername
            tnode.ImageIndex = 1
            tnode.SelectedImageIndex = 1
            tnode.StateImageIndex = 1
            ' Image index 0 marks a printer that already has a .cfg file, and index 1 marks one
            ' that does not.
            If System.IO.File.Exists(Filepath & printername & ".cfg") Then
                tnode.ImageIndex = 0
                tnode.SelectedImageIndex = 0
                tnode.StateImageIndex = 0
            End If

            tvPrinters.Nodes.Add(tnode)
            tvPrinters.SelectedNode = tvPrinters.Nodes(index)
            index = index + 1
        Next
        SortNodes(tvPrinters.Nodes, True)
        'Default-Drucker finden und anzeigen
        tvPrinters.Nodes.Find(DefaultPrinterName, True)
        ' The node whose text exactly matches the default printer name becomes selected; if none
        ' matches, the selection made while filling the tree remains.
        For Each Tn As TreeNode In tvPrinters.Nodes
            If Tn.Text = DefaultPrinterName() Then
                tvPrinters.SelectedNode = Tn
            End If
        Next
        tvPrinters.Focus()
    End Sub

    ''' <summary>
    ''' Each node at position i is compared with every later node, scanning from the end back
    ''' towards i, and any pair out of order is swapped by removing both nodes and inserting them
    ''' again. For example, with nodes B and A: at i=0 and j=1, B compared with A is greater than 0,
    ''' so A is inserted at 0 and B at 1.
    ''' </summary>
    Public Sub SortNodes(ByVal NodesCollection As TreeNodeCollection, Optional ByVal Ascending As Boolean = True)
        Dim tc As Integer = NodesCollection.Count
        Dim Comparison As Integer
        Dim c, n As TreeNode
        For i As Integer = 0 To tc
            Dim j As Integer = NodesCollection.Count
            While j > i
                j -= 1
                c = NodesCollection(i)
                n = NodesCollection(j)
                Console.WriteLine(c.Text & ", " & n.Text)
                Comparison = c.Text.CompareTo(n.Text)
                If Ascending And Comparison > 0 OrElse Not Ascending And Comparison < 0 Then
                    With NodesCollection
                        .Remove(c)
                        .Remove(n)
                        .Insert(i, n)
                        .Insert(j, c)
                    End With
                End If
            End While
        Next
    End Sub


    ''' <summary>
    ''' A new PrinterSettings reports the system default printer; if that throws, an empty string is
    ''' returned, which matches no node.
    ''' </summary>
    Public Shared Function DefaultPrinterName() As String
        Dim oPS As New PrinterSettings


        Try

            DefaultPrinterName = oPS.PrinterName

        Catch ex As System.Exception

            DefaultPrinterName = ""

        Finally

            oPS = Nothing

        End Try
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Word offers the trays of its active printer, so the chosen printer is active while the
        ' dialogs are open; Word's own printer comes back afterwards.
        Dim WordPrinter As String = p_WDapp.ActivePrinter
        p_WDapp.ActivePrinter = tvPrinters.SelectedNode.Text

        With p_WDapp.Application.Dialogs(Word.WdWordDialog.wdDialogFilePageSetup)
            .DefaultTab = Word.WdWordDialogTab.wdDialogFilePageSetupTabPaper
            ' Show returns -1 for OK; a cancelled dialog records nothing.
            If .Show() <> -1 Then
                p_WDapp.ActivePrinter = WordPrinter
                Exit Sub
            End If
        End With
        ' The first dialog supplies the logo tray (first page) and the normal tray (other pages);
        ' the second dialog supplies the manual and envelope trays in the same way.
        LogoTray = p_WDapp.Application.ActiveDocument.PageSetup.FirstPageTray
        NormalTray = p_WDapp.Application.ActiveDocument.PageSetup.OtherPagesTray
        NOK2.Visible = False
        OK2.Visible = True

        With p_WDapp.Application.Dialogs(Word.WdWordDialog.wdDialogFilePageSetup)
            .DefaultTab = Word.WdWordDialogTab.wdDialogFilePageSetupTabPaper
            If .Show() <> -1 Then
                p_WDapp.ActivePrinter = WordPrinter
                Exit Sub
            End If
        End With
        ManualTray = p_WDapp.Application.ActiveDocument.PageSetup.FirstPageTray
        EnvelopeTray = p_WDapp.Application.ActiveDocument.PageSetup.OtherPagesTray
        NOK3.Visible = False
        OK3.Visible = True
        p_WDapp.ActivePrinter = WordPrinter

        ' Settings are saved only after both dialogs were confirmed, and the node then gets the
        ' "configured" icon.
        SaveSettings()

        tvPrinters.SelectedNode.ImageIndex = 0
        tvPrinters.SelectedNode.SelectedImageIndex = 0
        tvPrinters.SelectedNode.StateImageIndex = 0
    End Sub

    Private Sub SaveSettings()
        ' Output mode overwrites any existing file for this printer, and each WriteLine puts one
        ' tray number on its own line.
        FileOpen(1, Filepath & tvPrinters.SelectedNode.Text & ".cfg", OpenMode.Output)


        WriteLine(1, LogoTray)
        WriteLine(1, NormalTray)
        WriteLine(1, ManualTray)
        WriteLine(1, EnvelopeTray)


        FileClose(1)
    End Sub

    ''' <summary>
    ''' Choosing a printer marks step 1 as done and resets steps 2 and 3 to not done.
    ''' </summary>
    Private Sub tvPrinters_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPrinters.AfterSelect
        NOK1.Visible = False
        OK1.Visible = True
        NOK2.Visible = True
        OK2.Visible = False
        NOK3.Visible = True
        OK3.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
