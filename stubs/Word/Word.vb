' Stand-in for Microsoft Word, the host program whose object model the plug-in drives; Word
' is not to be had here. It holds only what the plug-in calls.

Public Enum WdWordDialog
    wdDialogFilePageSetup
End Enum

Public Enum WdWordDialogTab
    wdDialogFilePageSetupTabPaper
End Enum

Public Class Application
    Private ReadOnly _Documents As New Documents()

    Public ReadOnly Property Documents() As Documents
        Get
            Return _Documents
        End Get
    End Property

    Public ReadOnly Property Application() As Application
        Get
            Return Me
        End Get
    End Property

    ' The printer whose trays the page-setup dialog offers; at first the system's default.
    Public Property ActivePrinter() As String = New Printing.PrinterSettings().PrinterName

    ' The document added last.
    Public ReadOnly Property ActiveDocument() As Document
        Get
            Return _Documents.Items.Last()
        End Get
    End Property

    Public ReadOnly Property Dialogs(ByVal Index As WdWordDialog) As Dialog
        Get
            Return New Dialog(Me)
        End Get
    End Property
End Class

Public Class Documents
    Friend ReadOnly Items As New List(Of Document)

    Public ReadOnly Property Count() As Integer
        Get
            Return Items.Count
        End Get
    End Property

    Public Function Add() As Document
        Add = New Document()
        Items.Add(Add)
    End Function
End Class

Public Class Document
    Public ReadOnly Property PageSetup() As New PageSetup()
End Class

Public Class PageSetup
    Public Property FirstPageTray() As Integer
    Public Property OtherPagesTray() As Integer
End Class

' The page-setup dialog, reduced to its paper tab: the trays of the active document's first
' page and of the other pages.
Public Class Dialog
    Private ReadOnly _App As Application

    Friend Sub New(ByVal App As Application)
        _App = App
    End Sub

    Public Property DefaultTab() As WdWordDialogTab

    ' Modal; OK writes the entered trays into the active document and returns -1, Cancel
    ' leaves them and returns 0.
    Public Function Show() As Integer
        Dim oSetup As PageSetup = _App.ActiveDocument.PageSetup
        Using oForm As New Form()
            Dim oFirst As New NumericUpDown With {.Name = "ErsteSeite", .Maximum = 32767, .Value = oSetup.FirstPageTray, .Location = New Point(120, 12)}
            Dim oOther As New NumericUpDown With {.Name = "RestlicheSeiten", .Maximum = 32767, .Value = oSetup.OtherPagesTray, .Location = New Point(120, 42)}
            Dim oOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(40, 80)}
            Dim oCancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Location = New Point(130, 80)}
            oForm.Controls.AddRange({New Label With {.Text = _App.ActivePrinter, .Location = New Point(12, 118), .AutoSize = True},
                                     New Label With {.Text = "Erste Seite", .Location = New Point(12, 14)}, oFirst,
                                     New Label With {.Text = "Restliche Seiten", .Location = New Point(12, 44)}, oOther, oOK, oCancel})
            oForm.Text = "Seite einrichten"
            oForm.ClientSize = New Size(260, 140)
            oForm.FormBorderStyle = FormBorderStyle.FixedDialog
            oForm.AcceptButton = oOK
            oForm.CancelButton = oCancel
            If oForm.ShowDialog() <> DialogResult.OK Then Return 0
            oSetup.FirstPageTray = CInt(oFirst.Value)
            oSetup.OtherPagesTray = CInt(oOther.Value)
            Return -1
        End Using
    End Function
End Class
