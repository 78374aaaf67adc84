''' <summary>
''' Shows a web page as a child window; its callers set WebBrowser1.Url. The address it was given
''' is shown above the page, since no browser engine draws the page under Mono.
''' </summary>
Public Class frmOEBrowser

    Public Class AddressBrowser
        Inherits WebBrowser

        Public AddressBox As TextBox

        Public Shadows Property Url() As System.Uri
            Get
                Return MyBase.Url
            End Get
            Set(ByVal value As System.Uri)
                AddressBox.Text = value.ToString
                MyBase.Url = value
            End Set
        End Property
    End Class
End Class
