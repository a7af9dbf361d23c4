#Region " Option Statements "

Option Explicit On
Option Strict On
Option Infer On

#End Region

#Region " Imports "

Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.ComponentModel

#End Region

Namespace Power_Config_Advanced
''' <summary>
''' Represents a windows progress bar control.
''' </summary>
Public Class MyOwnProgressBar
   Inherits ProgressBar

#Region " Private Variables "

   ''' <summary>
   ''' These defaults match the DefaultValue attributes of the color properties below.
   ''' </summary>
   Private ColFontForeColor As Color = SystemColors.WindowText
   Private ColFontBackColor As Color = SystemColors.HighlightText
   Private ColGradientColor As Color = SystemColors.GradientActiveCaption

#End Region

#Region " Construction "

   ''' <summary>
   ''' Initalisierung
   ''' </summary>
   Public Sub New()

      ' UserPaint hands all drawing to OnPaint instead of the native bar. OptimizedDoubleBuffer
      ' paints into a buffer first, so frequent value changes do not flicker.
      Me.SetStyle(ControlStyles.UserPaint, True)
      Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

   End Sub

#End Region

#Region " Properties "

   ''' <summary>
   ''' Sichtbar für den Designer, Objektinspektor usw. machen
   ''' </summary>
   <EditorBrowsable(EditorBrowsableState.Always), Browsable(True)> _
   Public Overrides Property Text() As String
      Get
         Return MyBase.Text
      End Get

      Set(ByVal value As String)
         MyBase.Text = value
         ' The text is drawn only in OnPaint, so a new text needs a repaint to appear.
         Invalidate()
      End Set
   End Property

   ''' <summary>
   ''' Sichtbar für den Designer, Objektinspektor usw. machen
   ''' </summary>
   <EditorBrowsable(EditorBrowsableState.Always), Browsable(True)> _
   Public Overrides Property Font() As Font
      Get
         Return MyBase.Font
      End Get

      Set(ByVal value As Font)
         MyBase.Font = value
      End Set
   End Property

   ''' <summary>
   ''' Setzt die Farbe des Textes, wenn dieser NICHT von der ProgessBar überschrieben ist.
   ''' </summary>
   <Description("Setzt die Farbe des Textes, wenn dieser NICHT von der ProgessBar überschrieben ist."), _
   DefaultValue(GetType(SystemColors), "WindowText"), _
   Bindable(True)> _
   Public Property FontForeColor() As Color
      Get
         Return Me.ColFontForeColor
      End Get

      Set(ByVal value As Color)
         ' The color setters do not invalidate the control. A new color appears at the next
         ' repaint, for example on the next Value change.
         Me.ColFontForeColor = value

      End Set
   End Property

   ''' <summary>
   ''' Setzt die Farbe des Textes, wenn dieser von der ProgessBar überschrieben ist.
   ''' </summary>
   <Description("Setzt die Farbe des Textes, wenn dieser von der ProgessBar überschrieben ist."), _
   DefaultValue(GetType(SystemColors), "HighlightText"), _
   Bindable(True)> _
   Public Property FontBackColor() As Color
      Get
         Return Me.ColFontBackColor
      End Get
      Set(ByVal value As Color)
         Me.ColFontBackColor = value
      End Set
   End Property

   ''' <summary>
   ''' Setzt die Gradientenfarbe der ProgressBar.
   ''' </summary>
   <Description("Setzt die Gradientenfarbe der ProgressBar."), _
   DefaultValue(GetType(SystemColors), "GradientActiveCaption"), _
   Browsable(True)> _
   Public Property GradientColor() As Color
      Get
         Return Me.ColGradientColor
      End Get
      Set(ByVal value As Color)
         Me.ColGradientColor = value
      End Set
   End Property

#End Region

#Region " Protected Methods "

   ''' <summary>
   ''' Initialize the OnPaint method for another design.
   ''' </summary>
   Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

      ' Store this temporarily as clientrectangle property value can change  
      ' when our paint code executes 
      Dim rect As Rectangle = Me.ClientRectangle
      ' Calculating correct value to paint on the progressbar is important if we  
      ' want to have our own gradient brush for the ProgressBar 
      Dim range As Double = CDbl(Maximum - Minimum)
      ' Prevents a division by zero when Maximum equals Minimum. The fraction then stays 0.
      If range = 0 Then range = 1
      ' Example: Minimum 0, Maximum 200, Value 50 and a width of 120 give fraction 0.25 and a
      ' filled width of 30.
      Dim fraction As Double = CDbl(Value - Minimum) / range
      ' CInt rounds to the nearest integer, and halves go to the even neighbour.
      rect.Width = CInt(rect.Width * fraction)

      ' First paint the borders and background of the progress bar. For this  
      ' we are using the ProgressBarRenderer class. 
      ' Without visual styles (Mono) the renderer throws, so a plain border is drawn there.
      If System.Windows.Forms.ProgressBarRenderer.IsSupported Then
         System.Windows.Forms.ProgressBarRenderer.DrawHorizontalBar(e.Graphics, DisplayRectangle)
      Else
         ControlPaint.DrawBorder(e.Graphics, DisplayRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
      End If

      ' Now, we need to paint the interior. 
      ' To paint in our style, we use a linear  
      ' gradient to show smooth progress. Here we first paint the background  
      Using bgbrush As New SolidBrush(Me.BackColor)
         ' The background is inset by 1 pixel on each side so the border drawn by the renderer
         ' stays visible.
         e.Graphics.FillRectangle(bgbrush, New Rectangle(1, 1, ClientRectangle.Width - 2, ClientRectangle.Height - 2))
      End Using

      ' if we want to show smooth progress we use gradient brush. 
      If rect.Width > 0 Then ' avoid creating linear gradient brush with bounds set to 0 as this will throw an exception 
         Dim clientArea As New Rectangle(rect.Location, rect.Size)
         ' Shrinks the filled area by 1 pixel so the fill stays inside the border. The gradient
         ' below still spans the unshrunk rect.
         clientArea.Inflate(-1, -1)
         ' The gradient runs from ForeColor to GradientColor across the filled width only. The end
         ' color therefore sits at the current value, not at the right edge.
         Using brush As New LinearGradientBrush(rect, ForeColor, ColGradientColor, LinearGradientMode.Horizontal)
            e.Graphics.FillRectangle(brush, clientArea)
         End Using
      End If


      ' Now use a region object to store that portion of painting that sets the  
      ' value to the progress bar. We will use this object to set the font's  
      ' backcolor. 
      Using clip As New Region(rect)
         ' Now create a region object with the area of our control 
         Using backgroundClip As New Region(Me.ClientRectangle)
            ' Remove the clip object from the region object 
            backgroundClip.Exclude(clip)

            ' Now painting for the progress text begins. 
            ' Get the SizeF object from the text to be printed 
            Dim textSize As SizeF = e.Graphics.MeasureString(Text, Font)
            ' Calculate the position of the text in the ProgressBar 
            Dim textLocationX As Single = ((ClientRectangle.Width - textSize.Width) / 2.0F)
            Dim textLocationY As Single = ((ClientRectangle.Height - textSize.Height) / 2.0F)
            ' Set the clipping region of the graphics object to the progress portion 
            e.Graphics.Clip = clip

            ' The same string is drawn twice with complementary clips: FontBackColor over the
            ' filled part and FontForeColor elsewhere. A glyph crossing the boundary changes color
            ' inside the glyph.
            Using brush As New SolidBrush(FontBackColor)
               ' Paint the text in that region with appropriate back color 
               e.Graphics.DrawString(Text, Font, brush, textLocationX, textLocationY)
            End Using
            ' Set the clipping region of the graphics object to the area exclusing progress portion 
            e.Graphics.Clip = backgroundClip
            Using brush As New SolidBrush(FontForeColor)
               ' Paint the text in that region with appropriate forecolor 
               e.Graphics.DrawString(Text, Font, brush, textLocationX, textLocationY)
            End Using
         End Using
      End Using

   End Sub

#End Region

End Class
End Namespace
