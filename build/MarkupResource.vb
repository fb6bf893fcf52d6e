' Build step of src/App.vbproj: MarkupResource SOURCE OUTPUT splits the page's markup at its lines "<%-- slot N --%>",
' pads each slot to the size that the generated page class reads (spaces before the slot's last line break) and writes
' the whole as the Win32 resource (type 0xEBB, name 101) that App.dll embeds. It fails when a slot outgrows its size.
Module MarkupResource
    Private ReadOnly Sizes As Integer() = {14595, 3694, 507, 479, 535, 14787, 3398, 10560, 1731, 500, 687, 368, 377, 1771, 1029, 1676, 3517, 5561, 1329}

    Function Main(args As String()) As Integer
        Dim slots = Text.RegularExpressions.Regex.Split(IO.File.ReadAllText(args(0)).Replace(vbCr, ""), "(?:^|\n)<%-- slot \d+ --%>\n")
        If slots.Length <> Sizes.Length + 1 Then
            Console.Error.WriteLine(args(0) & ": error: " & Sizes.Length & " slots wanted, " & (slots.Length - 1) & " found")
            Return 1
        End If
        Dim data As New Text.StringBuilder
        For i = 0 To Sizes.Length - 1
            Dim slot = slots(i + 1)
            If slot.Length > Sizes(i) Then
                Console.Error.WriteLine(args(0) & ": error: slot " & i & " has " & slot.Length & " characters, more than its " & Sizes(i))
                Return 1
            End If
            data.Append(slot.Insert(Math.Max(slot.LastIndexOf(vbLf), 0), New String(" "c, Sizes(i) - slot.Length)))
        Next
        Dim bytes = Text.Encoding.ASCII.GetBytes(data.ToString())
        Using w As New IO.BinaryWriter(IO.File.Create(args(1)))
            ' An empty first entry, then the header: data size, header size, type 0xEBB, name 101, flags 0x30, language 0.
            For Each value In New Integer() {0, 32, &HFFFF, &HFFFF, 0, 0, 0, 0, bytes.Length, 32, &HEBBFFFF, &H65FFFF, 0, &H30, 0, 0}
                w.Write(value)
            Next
            w.Write(bytes)
            w.Write(New Byte((4 - bytes.Length Mod 4) Mod 4 - 1) {})
        End Using
        Return 0
    End Function
End Module
