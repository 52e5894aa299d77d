Imports GARDALOR.FA367.Application
Imports GARDALOR.EVVONEX.Toolbox
Imports System.Data.OleDb
Imports System.Web

Namespace Global.GARDALOR.EVVONEX.Application
Public Class csvImport
    ''' <summary>
    ''' ausgewählte CSV importieren, die mit der als parameter übergebenen Datei "schema.ini" interpretiert werden 
    ''' </summary>
    ''' <param name="foldername">Ordner, wo die CSV &amp; die schem.Ini liegen,  muss ohne abschließendes backslash übergeben werden</param>
    ''' <param name="filename">Dateiname der CSV, MUSS dem Formatierungsdokument schema.ini in eckigen Klammern entsprechen</param>
    Public Shared Function importAnyCSV(foldername As String, filename As String, Optional delimiter As String = ",") As DataTable

        ' The Jet text driver treats the folder as the database and each file in it as a table;
        ' HDR=No reads the first line as data.
        Dim strMyConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                "Data Source=" & folderName & ";" &
               "Extended Properties=""" &
               "text;" &
               "HDR=No;" &
               "FMT=Delimited" &
               """;"

        Dim mydatatable As New DataTable

        ' The file name is used as the table name, so it must match its schema.ini section
        ' exactly.
        Using myc As New OleDbDataAdapter("select * from [" & filename & "]", strMyConnectionString)
            myc.Fill(mydatatable)
        End Using
        Return mydatatable

    End Function

End Class
End Namespace
