' Stand-in for Internet Explorer's COM automation object (SHDocVw), which does not exist off
' Windows. It holds only the members the Licence form calls; Navigate writes the address it was
' asked to open to standard output instead of opening a browser window.
Namespace Global.SHDocVw

    Public Interface InternetExplorer
        Property Visible As Boolean
        Sub Navigate(ByVal URL As String)
    End Interface

    Public Class InternetExplorerClass
        Implements InternetExplorer

        Public Property Visible As Boolean Implements InternetExplorer.Visible

        Public Sub Navigate(ByVal URL As String) Implements InternetExplorer.Navigate
            Console.WriteLine(URL)
        End Sub

    End Class

End Namespace
