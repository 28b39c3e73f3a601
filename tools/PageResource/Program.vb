Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Turns the page's literal text into the Win32 resource (type 0xEBB, name 101) that the page's
''' ReadStringResource() returns. Usage: PageResource SOURCE.txt OUTPUT.res
''' The source holds the pieces in order, each after a line "&lt;!--#piece OFFSET SIZE ...--&gt;";
''' each piece is padded with spaces to the SIZE that the generated class reads at OFFSET.
''' </summary>
Module Program

    Function Main(args As String()) As Integer
        Dim text As String = File.ReadAllText(args(0)).Replace(vbCrLf, vbLf)
        Dim markers As MatchCollection = Regex.Matches(text, "(?m)^<!--#piece (\d+) (\d+)[^\n]*\n")
        Dim page As New StringBuilder()
        For i As Integer = 0 To markers.Count - 1
            Dim offset As Integer = Integer.Parse(markers(i).Groups(1).Value)
            Dim size As Integer = Integer.Parse(markers(i).Groups(2).Value)
            Dim start As Integer = markers(i).Index + markers(i).Length
            Dim piece As String = text.Substring(start, If(i + 1 < markers.Count, markers(i + 1).Index, text.Length) - start)
            If offset <> page.Length OrElse piece.Length > size OrElse Regex.IsMatch(piece, "[^\x00-\x7F]") Then
                Console.Error.WriteLine("{0}: error: the piece at {1} must start at {2} and hold at most {3} ASCII characters; it holds {4}.",
                                        args(0), offset, page.Length, size, piece.Length)
                Return 1
            End If
            page.Append(piece.PadRight(size))
        Next
        Dim data() As Byte = Encoding.ASCII.GetBytes(page.ToString())
        Using w As New BinaryWriter(File.Create(args(1)))
            ' A .res file opens with an empty entry. Each entry: data size, header size, type, name,
            ' data version, memory flags, language, version, characteristics, then the data.
            w.Write(0) : w.Write(32) : w.Write(&HFFFF) : w.Write(&HFFFF) : w.Write(New Byte(15) {})
            w.Write(data.Length) : w.Write(32) : w.Write(&HEBBFFFF) : w.Write(&H65FFFF)
            w.Write(0) : w.Write(CShort(&H30)) : w.Write(CShort(0)) : w.Write(0) : w.Write(0)
            w.Write(data)
            w.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
        End Using
        Return 0
    End Function

End Module
