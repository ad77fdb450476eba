Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Turns the master page's markup (PharmacyHome.master.txt) into the Win32 resource file that its
''' WriteUTF8ResourceString calls read by offset and length: the ranges back to back, each padded
''' to its length, as resource type 0xEBB, id 101.
''' Usage: StringResource markup.txt out.res
''' </summary>
Module Program

    Function Main(args As String()) As Integer
        ' Each range is introduced by a line "<%-- offset, length --%>"; the line break before that
        ' line belongs to the header, not to the range.
        Dim parts = Regex.Split(File.ReadAllText(args(0)), "(?:^|\r?\n)<%-- (\d+), (\d+) --%>\r?\n")
        Dim data As New MemoryStream()
        For i = 1 To parts.Length - 1 Step 3
            Dim offset = Integer.Parse(parts(i)), length = Integer.Parse(parts(i + 1))
            Dim text = Encoding.UTF8.GetBytes(parts(i + 2))
            If offset <> data.Length Then
                Console.Error.WriteLine($"{args(0)}: range {offset} does not follow on from {data.Length}")
                Return 1
            End If
            If text.Length > length Then
                Console.Error.WriteLine($"{args(0)}: range {offset} holds {text.Length} bytes, more than {length}")
                Return 1
            End If
            ' The padding goes just before the first line break, so it never lands inside a string.
            Dim at = Array.IndexOf(text, CByte(10))
            If at < 0 Then at = text.Length
            data.Write(text, 0, at)
            data.Write(Encoding.ASCII.GetBytes(New String(" "c, length - text.Length)))
            data.Write(text, at, text.Length - at)
        Next
        Using res As New BinaryWriter(File.Create(args(1)))
            WriteEntry(res, 0, 0, {})
            WriteEntry(res, &HEBB, 101, data.ToArray())
        End Using
        Return 0
    End Function

    ''' <summary>Writes one resource entry: its 32-byte header, then the data padded to 4 bytes.</summary>
    Sub WriteEntry(res As BinaryWriter, type As UShort, name As UShort, data As Byte())
        res.Write(data.Length)
        res.Write(32)
        res.Write(&HFFFFUS) : res.Write(type)
        res.Write(&HFFFFUS) : res.Write(name)
        res.Write(0)   ' data version
        res.Write(0US) ' memory flags
        res.Write(0US) ' language
        res.Write(0)   ' version
        res.Write(0)   ' characteristics
        res.Write(data)
        res.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
    End Sub

End Module
