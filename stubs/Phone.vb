' Stand-in for the phone's dialler, Microsoft.WindowsMobile.Telephony.Phone, which no registry
' serves: Talk writes the number and the prompt flag on standard output.
Namespace Microsoft.WindowsMobile.Telephony

    Public Class Phone
        Public Sub Talk(ByVal number As String, ByVal showPrompt As Boolean)
            System.Console.WriteLine("Talk " & number & " " & showPrompt.ToString())
        End Sub
    End Class

End Namespace
