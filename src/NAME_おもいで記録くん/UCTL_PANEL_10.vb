Option Strict On
Option Explicit On

Imports System.Drawing.Drawing2D

Namespace NAME_おもいで記録くん
Public Class UCTL_PANEL_10
   Inherits Panel

   ''' <summary>
   ''' Starts empty, so a new panel draws no text until the property is set.
   ''' </summary>
   Private P_パネル表示文字 As String = ""
   <System.ComponentModel.Description("パネル上に表示するテキストです。")> _
   Public Property PRP_パネル表示文字() As String
      Get
         Return P_パネル表示文字
      End Get
      Set(ByVal value As String)
         P_パネル表示文字 = value
         ' Repaint so the new text appears at once.
         Me.Invalidate()
      End Set
   End Property

   ' 描画
   Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
      パネル描画(pe.Graphics)
   End Sub

   Private Sub パネル描画(g As Graphics)
      'コントロールの内側で、枠線の分だけ少し小さくする
      Dim r As Rectangle = Me.ClientRectangle
      r.Inflate(-2, -2)
      ' Example: a client area 4 pixels wide shrinks to 0 here, so nothing is painted, not even
      ' the text.
      If r.Width <= 0 Or r.Height <= 0 Then    ' 幅や高さが０以下ならば中止
         Return
      End If
      '少し明るい色でコントロール全体を塗りつぶす
      ' 少し明るい色
      Dim gb As New LinearGradientBrush(r, Me.BackColor, Color.White, LinearGradientMode.ForwardDiagonal)
      ' The fill runs from BackColor at the top-left to white at the bottom-right.
      g.FillRectangle(gb, r)
      gb.Dispose()
      '枠を少し小さく
      r.Width -= 1
      r.Height -= 1

      'コントロールの端２ドットを白で描画
      '幅と高さを-1にすることで、内側に境界線が描画されるため、
      'コントロールの内側から２ドットを描画するようになる
      r.Inflate(1, 1)
      Dim pw As New Pen(Color.White, 1)
      ' Example: for a 100×50 client area, r is now (1,1,97,47), so the white frame covers pixels
      ' 1 to 98 across.
      g.DrawRectangle(pw, r)
      pw.Dispose()
      'コントロールの端２ドットをBackColorで描画
      r.Inflate(1, 1)
      Dim pb As New Pen(Me.BackColor, 1)
      ' Now r is (0,0,99,49), so this frame traces the outermost client pixels.
      g.DrawRectangle(pb, r)
      pb.Dispose()

      'テキスト描画
      Dim sb As New SolidBrush(Me.ForeColor)
      g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
      ' The text is drawn unwrapped from a fixed point 10 pixels in from the top-left.
      g.DrawString(PRP_パネル表示文字, Me.Font, sb, 10, 10)
      sb.Dispose()
   End Sub


End Class
End Namespace
