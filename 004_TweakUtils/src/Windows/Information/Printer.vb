Imports System.Drawing.Printing

Namespace Windows.Information
    ''' <summary>
    ''' The printers installed on the machine.
    ''' </summary>
    Public Class Printer
        Public ReadOnly Property Printers As List(Of String)
            Get
                Return PrinterSettings.InstalledPrinters.Cast(Of String)().ToList()
            End Get
        End Property
    End Class
End Namespace
