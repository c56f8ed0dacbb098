Imports System.IO
Imports System.Runtime.CompilerServices

Namespace InovarMais.Core.Extensions

    Public Module Extensoes

        ' "dd-MM-yyyy", as the date masks of the screens
        <Extension> Public Function To_ddmmyyyy_ZeroPadded(d As Date) As String
            Return d.ToString("dd-MM-yyyy", Globalization.CultureInfo.InvariantCulture)
        End Function

        ' a date as a quoted SQL literal
        <Extension> Public Function ToSqlDate(d As Date) As String
            ' The backslash-escaped quotes make the format write literal apostrophes, so the text
            ' comes out as 'yyyy-MM-dd' with its quotes, ready to splice into SQL text.
            Return d.ToString("\'yyyy-MM-dd\'", Globalization.CultureInfo.InvariantCulture)
        End Function

        ' the date plus a time of day written "hh:mm"
        <Extension> Public Function AddTime(d As Date, hora As String) As Date
            ' The time is added to midnight of d, so d's own time is dropped; TimeSpan.Parse reads
            ' "14:30" as 14 h 30 min and throws on text it cannot parse.
            Return d.Date.Add(TimeSpan.Parse(hora))
        End Function

        <Extension> Public Function FormatWith(formato As String, ParamArray args() As Object) As String
            Return String.Format(formato, args)
        End Function

        <Extension> Public Function ContainsToLower(lista As IEnumerable(Of String), valor As String) As Boolean
            ' The comparison is ordinal and ignores case, so "Abc" matches "aBC".
            Return lista.Any(Function(x) String.Equals(x, valor, StringComparison.OrdinalIgnoreCase))
        End Function

        ' the whole stream, from its start
        <Extension> Public Function AsByteArray(s As Stream) As Byte()
            ' Rewinding makes the result the whole stream even if it was read before; a stream
            ' that cannot seek is copied only from its current position.
            If s.CanSeek Then s.Position = 0
            Using m As New MemoryStream
                s.CopyTo(m)
                Return m.ToArray()
            End Using
        End Function

        <Extension> Public Function ToByteArray(s As Stream) As Byte()
            Return AsByteArray(s)
        End Function

        <Extension> Public Function ToImage(bytes As Byte()) As Drawing.Image
            ' The MemoryStream is left open, since an image made by Image.FromStream needs its
            ' stream for as long as the image is used.
            Return Drawing.Image.FromStream(New MemoryStream(bytes))
        End Function

        ' disposes the streams and empties the list
        <Extension> Public Sub Clean(lista As List(Of Stream))
            For Each s In lista
                s.Dispose()
            Next
            ' Clearing after disposal keeps the list from handing out disposed streams, and the
            ' list itself stays usable.
            lista.Clear()
        End Sub

    End Module

End Namespace
