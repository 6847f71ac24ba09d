' Example host: a Form holding a BaloonToolTip, shown with the command line's text, x, y and right|left.

Module Program
    Sub Main(ByVal args() As String)
        Dim frm As New Form
        frm.Text = "BaloonToolTip example"
        frm.ClientSize = New System.Drawing.Size(600, 400)
        Dim tip As New BaloonToolTip.BaloonToolTip
        frm.Controls.Add(tip)
        tip.ShowBaloonToolTip(args(0), CInt(args(1)), CInt(args(2)), args(3) = "right")
        Console.WriteLine("BaloonText: " & tip.BaloonText)
        Console.WriteLine("BaloonPointsRight: " & tip.BaloonPointsRight)
        Console.WriteLine("BaloonXPos: " & tip.BaloonXPos)
        Console.WriteLine("BaloonYPos: " & tip.BaloonYPos)
        Console.WriteLine("Bounds: " & tip.Bounds.ToString())
        Application.Run(frm)
    End Sub
End Module
