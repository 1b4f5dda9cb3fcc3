' Builds C source text that declares a char pointer array named led_ plus the program name. The
' array holds the blink sequences of the first ten channels as string literals, and each literal
' is followed by a comment with its one-based LED number.
Imports System.Text

Public Class MisthakenGenerator

    ''' <summary>
    ''' Generiert eine char *led_xxx[] = )-Deklaration.
    ''' </summary>
    Public Shared Function GetCode(ByVal sPRGName As String, ByVal oKanäle As List(Of IKanal)) As String
        Dim oLEDDeclaration As New StringBuilder

        With oLEDDeclaration

            ' Initialisierung
            .Append("char *" & String.Format("led_{0}[] = ", sPRGName))
            .Append("{" & vbCrLf)

            ' Sequenzen
            .Append("""" & oKanäle(0).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 1 & vbCrLf)

            .Append("""" & oKanäle(1).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 2 & vbCrLf)

            .Append("""" & oKanäle(2).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 3 & vbCrLf)

            .Append("""" & oKanäle(3).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 4 & vbCrLf)

            .Append("""" & oKanäle(4).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 5 & vbCrLf)

            .Append("""" & oKanäle(5).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 6 & vbCrLf)

            .Append("""" & oKanäle(6).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 7 & vbCrLf)

            .Append("""" & oKanäle(7).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 8 & vbCrLf)

            .Append("""" & oKanäle(8).Blinksequenz & """,")
            .Append(vbTab & vbTab & "// LED #" & 9 & vbCrLf)

            ' The last literal has no trailing comma, unlike the nine before it.
            .Append("""" & oKanäle(9).Blinksequenz & """")
            .Append(vbTab & vbTab & "// LED #" & 10 & vbCrLf)

            ' Ende
            .Append("};")

        End With

        Return oLEDDeclaration.ToString

    End Function


End Class
