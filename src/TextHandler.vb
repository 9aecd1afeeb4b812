' Turns a list of saved power XML strings into one plain-text file. NewText must run first to
' create the list and clear the text; AddElement queues strings, BuildText renders and tidies them
' all, and SaveText writes the result.
Imports System.IO

Public Class TextHandler
    Private Elements As List(Of String)

    Private TextFile As String

    Public Sub NewText()
        Elements = New List(Of String)
        TextFile = ""
    End Sub

    Public Sub AddElement(ByVal element As String)
        Elements.Add(element)
    End Sub

    Public Sub BuildText()
        'Take an XML element, convert it into text, until all done
        For Each ce In Elements
            Dim template As String = My.Resources.texttemplate

            RegisterPowerControls()

            Dim power As ClassXMLHandler = New ClassXMLHandler
            power.LoadXML(ce)

            ' On a load error the unfilled template is still appended.
            If Not power.LoadError Then
                For Each pc As PowerControl In PowerControls
                    pc.FromXML(power)
                    template = pc.ToText(template) & vbNewLine
                Next

                power.Close()
            End If
            TextFile = TextFile & template
        Next

        'Add some padding for readability
        Dim whitespace As Integer = TextFile.IndexOf(vbNewLine & " ")
        While whitespace >= 0
            Dim found As String = ""
            Dim i As Integer = whitespace + 2

            found = TextFile(i)
            ' Skips each space after the line break, so the Remove below drops the whole indent,
            ' e.g. a line break plus three spaces becomes a bare line break.
            While found = " "
                i = i + 1
                If i < TextFile.Length Then found = TextFile(i) Else found = ""
            End While

            TextFile = TextFile.Remove(whitespace + 2, i - (whitespace + 2))
            whitespace = TextFile.IndexOf(vbNewLine & " ")
        End While

        ' One Replace pass, so three line breaks in a row become two.
        TextFile = TextFile.Replace(vbNewLine & vbNewLine, vbNewLine)
    End Sub

    Public Sub SaveText(ByVal filename As String)
        ' False overwrites any existing file.
        Dim writer As StreamWriter = New StreamWriter(filename, False)
        writer.Write(TextFile)
        writer.Close()
    End Sub
End Class
