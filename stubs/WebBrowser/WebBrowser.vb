' A plain stand-in for System.Windows.Forms.WebBrowser, which Mono cannot render with here: setting
' DocumentText on Mono's control does nothing and DocumentCompleted never fires. Compiled as source
' into the program, so this type is used in place of the framework's. It shows nothing; it raises
' DocumentCompleted once DocumentText is set, and its print and dialog members return at once so
' the caller goes on.
Namespace Global.System.Windows.Forms

    Public Class WebBrowser
        Inherits Control

        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler

        ''' <summary>
        ''' Sets the page. Like the real control, DocumentCompleted follows after the setter has
        ''' returned, from the message loop of the form that holds the control.
        ''' </summary>
        Public WriteOnly Property DocumentText As String
            Set(ByVal value As String)
                If Me.IsHandleCreated OrElse (Me.TopLevelControl IsNot Nothing AndAlso Me.TopLevelControl.IsHandleCreated) Then
                    Me.BeginInvoke(New MethodInvoker(AddressOf RaiseDocumentCompleted))
                Else
                    RaiseDocumentCompleted()
                End If
            End Set
        End Property

        Private Sub RaiseDocumentCompleted()
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(New Uri("about:blank")))
        End Sub

        Public Sub Print()
        End Sub

        Public Sub ShowPrintDialog()
        End Sub

        Public Sub ShowPrintPreviewDialog()
        End Sub

        Public Sub ShowPageSetupDialog()
        End Sub

    End Class

End Namespace
