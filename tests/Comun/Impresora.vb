Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' Stand-in for an installed printer. Mono prints only to a printer that CUPS lists (PrinterSettings.
''' IsValid; PageSettings.PaperSize and PreviewPrintController.OnStartPrint throw without one), and
''' the test machines have none: this names one in Mono's list of installed printers, gives the
''' document that printer and an A4 sheet, and sends its pages to a PreviewPrintController.
''' </summary>
Public Module Impresora

    Private Const Nombre As String = "Vista previa"

    Public Function VistaPrevia(Documento As PrintDocument) As PreviewPrintController
        Const Privado = BindingFlags.NonPublic
        Assert.Equal(0, PrinterSettings.InstalledPrinters.Count)
        Dim Servicio As Type = GetType(PrinterSettings).Assembly.GetType("System.Drawing.Printing.PrintingServicesUnix")
        Dim Instaladas = CType(Servicio.GetField("installed_printers", Privado Or BindingFlags.Static).GetValue(Nothing), Hashtable)
        Instaladas(Nombre) = Nombre
        GetType(PrinterSettings).GetField("printer_name", Privado Or BindingFlags.Instance).SetValue(Documento.PrinterSettings, Nombre)
        Documento.DefaultPageSettings.PaperSize = New PaperSize("A4", 827, 1169)
        Dim Vista As New PreviewPrintController
        Documento.PrintController = Vista
        Return Vista
    End Function

End Module
