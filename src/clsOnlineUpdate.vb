' Checks for a newer release by reading update.xml from sSupportLink and taking the row whose
' application matches this assembly's name. It compares that row's revision with the running
' version and leaves the link and revision in the public fields.
Imports System.Windows.Forms

Public Class clsOnlineUpdate

    Public _sLink As String = ""
    Public _sWebRevision As String = ""

    Public Function checkonlineUpdate() As Boolean
        Dim bUpdateAvailable As Boolean = False
        Try

            Application.DoEvents()
            Dim ds As DataSet
            Dim sdsName As String = "updates"
            Dim rowView As DataRowView
            Dim bindingSource As BindingSource
            ds = New DataSet(sdsName)
            Application.DoEvents()
            ds.ReadXml(sSupportLink & "update.xml")
            Application.DoEvents()
            bindingSource = New BindingSource

            Dim sFilter As String = "application = '" & My.Application.Info.AssemblyName & "'"
            bindingSource.Filter = sFilter
            bindingSource.DataSource = ds.Tables(sdsName)
            ' Current is the first row that passes the filter. With no match it is Nothing, so the
            ' next line throws and the warning below is shown.
            rowView = bindingSource.Current
            _sLink = rowView("link").ToString
            _sWebRevision = rowView("revision").ToString
            ' Compared part by part, so 2.10 is higher than 2.9.
            Dim webV As New Version(_sWebRevision)
            Dim appV As Version = My.Application.Info.Version
            If webV > appV Then
                bUpdateAvailable = True
            End If
            If webV = appV Then
                bUpdateAvailable = False
            End If

            checkonlineUpdate = bUpdateAvailable
        Catch ex As Exception
            ' After any failure the function returns False, shows this message and writes a log
            ' entry.
            MessageBox.Show("Update konnte nicht überprüft werden." & vbCrLf & "Gibt es Probleme mit der Internetverbindung?", sApp, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            errLog(ex.ToString)
        End Try


    End Function


End Class
