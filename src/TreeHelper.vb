''' <summary>
''' Builds tree nodes: a KanalNode labelled "Kanal" plus the channel number, for example "Kanal 3",
''' and an LEDNode labelled with the LED type in parentheses.
''' </summary>
Public Class TreeHelper

    Public Shared Function GetKanalKnoten(ByVal oKanal As IKanal) As KanalNode
        Dim oKnoten As New KanalNode(oKanal)

        With oKnoten
            .Text = String.Format("Kanal {0}", oKanal.Kanalnummer)
        End With

        Return oKnoten

    End Function

    Public Shared Function GetLEDKnoten(ByVal oLED As ILED) As LEDNode
        Dim oKnoten As New LEDNode(oLED)

        With oKnoten
            .Text = String.Format("LED ({0})", oLED.LEDTyp)
        End With

        Return oKnoten

    End Function

End Class
