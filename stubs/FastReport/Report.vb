' Plain stand-in for the FastReport report engine (not served as a package): only what
' frmPrintAllDoku calls.
Imports System.Data
Imports System.Windows.Forms

Namespace FastReport

    Public Class Report
        Inherits System.ComponentModel.Component

        Public Property ReportResourceString As String = ""

        Public ReadOnly Property Report As Report
            Get
                Return Me
            End Get
        End Property

        Public Function GetDataSource(ByVal name As String) As Data.TableDataSource
            Return Nothing
        End Function

        Public Sub RegisterData(ByVal table As DataTable, ByVal name As String)
        End Sub

        Public Function Prepare() As Boolean
            Return True
        End Function

        Public Sub Export(ByVal export As Export.Pdf.PDFExport, ByVal fileName As String)
        End Sub

        Public Sub Show(ByVal modal As Boolean)
        End Sub

    End Class

End Namespace

Namespace FastReport.Data

    Public Class TableDataSource
        Public Property Name As String = ""
        Public Property SelectCommand As String = ""
    End Class

End Namespace

Namespace FastReport.Export.Pdf

    Public Class PDFExport
        Public Property Author As String = ""
        Public Property Creator As String = ""
        Public Property Subject As String = ""
        Public Property Title As String = ""
        Public Property DisplayDocTitle As Boolean
        Public Property UserPassword As String = ""
    End Class

End Namespace
