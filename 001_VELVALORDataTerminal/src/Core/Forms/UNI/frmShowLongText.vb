' Shows the given text in a label under a caption that defaults to "Detail textu", and closes with
' an OK result. The KeyUp handler sends F14 to the OK button's click handler, so the key and the
' button take the same path to DialogResult.OK.
Namespace Core.Forms.UNI
Public Class frmShowLongText

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub New(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")

        MyBase.New()

        InitializeComponent()


        Application.DoEvents()
        ' Lets the form see key presses before the focused control does, so F14 works wherever the
        ' focus is.
        Me.KeyPreview = True

        'AxInfoPanel - titulek formuláře
        Me.AxInfoPanel1.Caption = FormCaption



        'Text zobrazit detailně
        Me.lblText.Text = Text



    End Sub

    Private Sub frmShowLongText_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                    Handles Me.KeyUp
        Try
            Select Case e.KeyCode
                Case Windows.Forms.Keys.F14
                    Call btnOK_Click(Me, New System.EventArgs)

            End Select

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
