' Stand-in for the third-party report control VBReport.XlsReportCtrl.XlsReportCtrl (frmMain,
' driven by basVaccination.Print_Sheet), which fills an Excel template and prints it. This one does
' not read the template named by FileName and is not a renderer: it keeps the text written to each
' cell (a later write replaces the earlier one; Start.File clears) and gives the filled cells as a
' listing, one "address: text" per cell in the order the cells were first written, lines ending in
' vbNewLine (a cell's text is kept as is, line breaks included; cells left empty are not listed):
'   Out.PreView  shows the listing in a modal window captioned Option.ViewCaption.
'   Out.DoPrint  writes the listing, headed by "Title: " and "Printer: " lines, to standard output
'                as UTF-8 (the printer's stand-in).
'   Out.PDF      writes the listing into the stream as UTF-8 text. It is NOT a PDF.
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

Namespace VBReport.XlsReportCtrl

    Public Enum xlCtrlMode
        C_CM_FIELD
    End Enum

    Public Enum xlPageCenter
        xlBoth
    End Enum

    Public Enum xlViewZoom
        xlFit
    End Enum

    Public Class XlsReportCtrl
        Inherits Control

        Private ReadOnly cells As New Dictionary(Of String, String)
        Private ReadOnly order As New List(Of String)

        Public Property CtrlMode As xlCtrlMode
        Public Property TempPath As String = ""
        Public Property FileName As String = ""
        Public ReadOnly Property Start As XlsStart
        Public ReadOnly Property Page As XlsPage
        Public ReadOnly Property [Option] As XlsOption
        Public ReadOnly Property Out As XlsOut

        Public Sub New()
            Start = New XlsStart(Me)
            Page = New XlsPage()
            [Option] = New XlsOption()
            Out = New XlsOut(Me)
        End Sub

        Public Function Cell(address As String) As XlsCell
            Return New XlsCell(Me, address)
        End Function

        Friend Sub Clear()
            cells.Clear()
            order.Clear()
        End Sub

        Friend Function GetCell(address As String) As String
            Dim s As String = Nothing
            If cells.TryGetValue(address.ToUpperInvariant(), s) Then Return s
            Return ""
        End Function

        Friend Sub SetCell(address As String, text As String)
            Dim key = address.ToUpperInvariant()
            If Not cells.ContainsKey(key) Then order.Add(key)
            cells(key) = If(text, "")
        End Sub

        ' The filled cells, one "address: text" line each, in the order first written.
        Friend Function Listing() As String
            Dim sb As New StringBuilder
            For Each key In order
                If cells(key).Length > 0 Then sb.Append(key).Append(": ").Append(cells(key)).Append(vbNewLine)
            Next
            Return sb.ToString()
        End Function

    End Class

    Public Class XlsStart
        Private ReadOnly owner As XlsReportCtrl

        Friend Sub New(owner As XlsReportCtrl)
            Me.owner = owner
        End Sub

        ' Starts a new report: all cells empty.
        Public Sub File()
            owner.Clear()
        End Sub
    End Class

    Public Class XlsPage
        Public ReadOnly Property Attr As New XlsPageAttr
        Public Property SheetName As String = ""
        Public Property PageName As String = ""

        Public Sub Begin(sheet As String, page As String)
            SheetName = sheet
            PageName = page
        End Sub

        Public Sub [End]()
        End Sub
    End Class

    Public Class XlsPageAttr
        Public Property Center As xlPageCenter
    End Class

    Public Class XlsCell
        Private ReadOnly owner As XlsReportCtrl
        Private ReadOnly address As String

        Friend Sub New(owner As XlsReportCtrl, address As String)
            Me.owner = owner
            Me.address = address
        End Sub

        Public Property Str As String
            Get
                Return owner.GetCell(address)
            End Get
            Set(value As String)
                owner.SetCell(address, value)
            End Set
        End Property
    End Class

    Public Class XlsOption
        Public Property ViewCaption As String = ""
        Public Property ViewWindowState As FormWindowState = FormWindowState.Normal
        Public Property ViewZoom As xlViewZoom
        Public Property PrinterName As String = ""

        ' Remembers the printer name (the flag is not used) and answers whether it is empty (the
        ' default printer) or among the installed printers. A failure to list them counts as
        ' "not installed".
        Public Function SetPrinter(showDialog As Boolean, printerName As String) As Boolean
            Me.PrinterName = If(printerName, "")
            If Me.PrinterName.Length = 0 Then Return True
            Try
                For Each name As String In PrinterSettings.InstalledPrinters
                    If name = Me.PrinterName Then Return True
                Next
            Catch ex As Exception
            End Try
            Return False
        End Function
    End Class

    Public Class XlsOut
        Private ReadOnly owner As XlsReportCtrl

        Friend Sub New(owner As XlsReportCtrl)
            Me.owner = owner
        End Sub

        ' Shows the listing in a modal window.
        Public Sub PreView()
            Using f As New Form, box As New TextBox
                f.Text = owner.Option.ViewCaption
                f.WindowState = owner.Option.ViewWindowState
                box.Multiline = True
                box.ReadOnly = True
                box.ScrollBars = ScrollBars.Both
                box.Dock = DockStyle.Fill
                box.Text = owner.Listing()
                f.Controls.Add(box)
                f.ShowDialog()
            End Using
        End Sub

        ' Writes the listing to standard output, headed by the title and the printer name. The
        ' bytes are UTF-8 whatever the console encoding (Mono falls back to ASCII when the C library
        ' lacks the locale named by LANG).
        Public Sub DoPrint(title As String)
            Dim text = "Title: " & title & vbNewLine & "Printer: " & owner.Option.PrinterName & vbNewLine & owner.Listing()
            Dim bytes = Encoding.UTF8.GetBytes(text)
            Console.Out.Flush()
            Dim stdout = Console.OpenStandardOutput()
            stdout.Write(bytes, 0, bytes.Length)
            stdout.Flush()
        End Sub

        ' Writes the listing into the stream as UTF-8 text (not a PDF).
        Public Sub PDF(stream As Stream)
            Dim bytes = Encoding.UTF8.GetBytes(owner.Listing())
            stream.Write(bytes, 0, bytes.Length)
            stream.Flush()
        End Sub
    End Class

End Namespace
