Namespace Core.HotKeys
''' <summary>
''' Keys that act on every screen: a registered key pressed with its modifiers raises KeyPressed
''' instead of reaching the focused control. It watches the keys in the program's message loop.
''' </summary>
Public Class HotKeys
    Implements IMessageFilter

    Public Enum KeyModifiers
        Control = 2
    End Enum

    Public Event KeyPressed(ByVal key As Keys)

    Private ReadOnly iKeys As New List(Of Keys)

    Public Sub Register(ByVal key As Keys, ByVal modifiers As KeyModifiers)
        If iKeys.Count = 0 Then Application.AddMessageFilter(Me)
        iKeys.Add(key Or If((modifiers And KeyModifiers.Control) <> 0, Keys.Control, Keys.None))
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Const WM_KEYDOWN As Integer = &H100
        If m.Msg <> WM_KEYDOWN Then Return False
        Dim key As Keys = CType(m.WParam.ToInt32, Keys) And Keys.KeyCode
        If Not iKeys.Contains(key Or Control.ModifierKeys) Then Return False
        RaiseEvent KeyPressed(key)
        Return True
    End Function
End Class
End Namespace
