' Stand-in for Crystal Reports' shared types (CrystalDecisions.Shared): connection and logon
' details, parameter fields and values, and the export settings a report document reads.
Namespace CrystalDecisions.Shared

    ''' <summary>
    ''' This stub lists only PDF, while Crystal's enumeration also has Word, Excel, RTF and other
    ''' formats.
    ''' </summary>
    Public Enum ExportFormatType
        PortableDocFormat
    End Enum

    Public Enum ExportDestinationType
        DiskFile
    End Enum

    Public Enum OpenReportMethod
        OpenReportByDefault
    End Enum

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    Public Class TableLogOnInfos
        Inherits List(Of TableLogOnInfo)
    End Class

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterDiscreteValue)
    End Class

    Public Class ParameterField
        Public Property Name As String = ""
        Public ReadOnly Property CurrentValues As New ParameterValues
    End Class

    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

    Public Class ExportOptions
        Public Property ExportFormatType As ExportFormatType
        Public Property ExportDestinationType As ExportDestinationType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class
End Namespace
