' STAND-IN: replaces System.Windows.Forms.SendKeys for mDACS when it is built off Windows. Mono's
' SendKeys drops the '+' key of "^{+}", so the graph's Zoom In button never reaches the chart. This one
' takes what the program sends (modifiers ^ + % and one key, bare or in braces) and gives the focused
' control that key. It is compiled into mDACS (root namespace), so no Namespace statement here.
Imports System.Reflection

Public NotInheritable Class SendKeys

    Public Shared Sub Send(KeyText As String)
        Dim Pressed As Keys = Keys.None
        Dim Index As Integer = 0
        While Index < KeyText.Length - 1 AndAlso "^+%".Contains(KeyText(Index))
            Pressed = Pressed Or If(KeyText(Index) = "^"c, Keys.Control, If(KeyText(Index) = "+"c, Keys.Shift, Keys.Alt))
            Index += 1
        End While
        Dim Key As String = KeyText.Substring(Index).Trim("{"c, "}"c)
        Select Case Key
            Case "+" : Pressed = Pressed Or Windows.Forms.Keys.Oemplus
            Case "-" : Pressed = Pressed Or Windows.Forms.Keys.OemMinus
            Case Else : Pressed = Pressed Or CType([Enum].Parse(GetType(Keys), Key, True), Keys)
        End Select

        ' With no window manager Mono leaves Form.ActiveForm Nothing: then start from the open form that holds the focus.
        Dim Target As Control = If(Form.ActiveForm, Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(Open) Open.ContainsFocus))
        While TypeOf Target Is ContainerControl AndAlso CType(Target, ContainerControl).ActiveControl IsNot Nothing
            Target = CType(Target, ContainerControl).ActiveControl
        End While
        If Target Is Nothing Then Return
        Dim Down As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        Down.Invoke(Target, {New KeyEventArgs(Pressed)})
    End Sub

End Class
