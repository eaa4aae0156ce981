' Stand-in for Crystal Reports for .NET (CrystalDecisions.CrystalReports.Engine and
' CrystalDecisions.Shared): no report renderer is rebuilt. PrintToPrinter appends a line to
' PrintLog.txt in the working folder (report file, copies, the default printer), and Export writes a
' small file at the disk destination naming the report, so the code after them runs. Only the members
' the program calls.
Imports System.IO

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument

        Private ReadOnly m_ExportOptions As New CrystalDecisions.Shared.ExportOptions

        ''' <summary>The report file (.rpt) to print or export.</summary>
        Public Property FileName As String

        Public ReadOnly Property ExportOptions As CrystalDecisions.Shared.ExportOptions
            Get
                Return m_ExportOptions
            End Get
        End Property

        ''' <summary>Logs the print job: one tab-separated line per call.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            File.AppendAllText("PrintLog.txt", FileName & vbTab & nCopies & vbTab & Global.IWshRuntimeLibrary.WshNetworkClass.DefaultPrinter & vbCrLf)
        End Sub

        ''' <summary>Writes the export file at the disk destination, naming the report and its format.</summary>
        Public Sub Export()
            Dim dDisk As CrystalDecisions.Shared.DiskFileDestinationOptions
            dDisk = CType(m_ExportOptions.DestinationOptions, CrystalDecisions.Shared.DiskFileDestinationOptions)
            File.WriteAllText(dDisk.DiskFileName, "Report: " & FileName & vbCrLf & "Format: " & m_ExportOptions.ExportFormatType.ToString & vbCrLf)
        End Sub

        ''' <summary>Nothing is held open: there is no report engine.</summary>
        Public Sub Close()
        End Sub

        Public Sub Dispose()
        End Sub

    End Class

End Namespace

Namespace Global.CrystalDecisions.Shared

    Public Enum ExportDestinationType
        NoDestination = 0
        DiskFile = 1
    End Enum

    Public Enum ExportFormatType
        NoFormat = 0
        PortableDocFormat = 5
    End Enum

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

End Namespace
