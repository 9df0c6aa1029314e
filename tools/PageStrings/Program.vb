Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>Builds a compiled page's string resource as a .res file: PageStrings source.txt destination.res.
''' In the source, each section follows a line "@@ offset size"; it is padded with spaces to its size.</summary>
Module Program

    Function Main(ByVal args As String()) As Integer
        Dim source As String = args(0)
        Dim text As String = File.ReadAllText(source)
        Dim sections As MatchCollection = Regex.Matches(text, "^@@ (\d+) (\d+)[^\n]*\n", RegexOptions.Multiline)
        Dim data As New List(Of Byte)
        For i As Integer = 0 To sections.Count - 1
            Dim offset As Integer = CInt(sections(i).Groups(1).Value)
            Dim size As Integer = CInt(sections(i).Groups(2).Value)
            Dim start As Integer = sections(i).Index + sections(i).Length
            Dim finish As Integer = If(i + 1 < sections.Count, sections(i + 1).Index, text.Length)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(text.Substring(start, finish - start))
            If offset <> data.Count Then
                Console.Error.WriteLine("{0}: error: the section at {1} begins at {2}", source, offset, data.Count)
                Return 1
            ElseIf bytes.Length > size Then
                Console.Error.WriteLine("{0}: error: the section at {1} holds {2} bytes, more than its {3}", source, offset, bytes.Length, size)
                Return 1
            End If
            data.AddRange(bytes)
            data.AddRange(Enumerable.Repeat(CByte(32), size - bytes.Length))
        Next
        While data.Count Mod 4 <> 0
            data.Add(32)
        End While

        ' A .res file: the empty entry, then the data with its type (0xEBB) and name (101); each header is 32 bytes.
        Using res As New BinaryWriter(File.Create(args(1)))
            For Each entry As Integer() In {New Integer() {0, &HFFFF, &HFFFF}, New Integer() {data.Count, &HEBBFFFF, &H65FFFF}}
                res.Write(entry(0))
                res.Write(32)
                res.Write(entry(1))
                res.Write(entry(2))
                res.Write(New Byte(15) {})
            Next
            res.Write(data.ToArray())
        End Using
        Return 0
    End Function

End Module
