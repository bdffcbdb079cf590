' Trims line segments to the plot rectangle and keeps the graph's display state. VerifyLine
' rewrites its four ByRef endpoint coordinates in place so that a segment stays within
' ogx..ogx+lgra horizontally and ogy..ogy+hgra vertically. ClearVarGraph zeroes the stored line
' points, gives xprec, yprec and origyfib one common start value, and blanks the area tooltip. The
' date and combo handlers repaint area only while flagregen is set.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.math
Imports System.Drawing.Drawing2D
Imports System.drawing.Printing
Partial Public Class f_grafse
	Inherits System.Windows.Forms.Form
	'10.0.0.18==========================================
	Dim lgra As Long  '2.2.4
	Dim linep1x As Single
	Dim linep1y As Single
	Dim linep2x As Single
	Dim linep2y As Single
	Dim linep3x As Single
	Dim linep3y As Single
	Dim origyfib As Single
	
	''' <summary>
	''' Clips according to the sign of the slope and the direction. For example, p1=(0,0),
	''' p2=(10,20), ogx=ogy=0, lgra=8 and hgra=12 give cf=2, so p2y is cut to 12 and p2x becomes
	''' 12/2+0=6, inside the width; p2 ends at (6,12).
	''' </summary>
	Private Sub VerifyLine(ByRef p1x As Single, ByRef p1y As Single, ByRef p2x As Single, ByRef p2y As Single)
		On Error Resume Next
		
		
		Dim cf As Double
		
		' Vertical and horizontal segments both get cf=0, so neither matches any branch below and
		' both are left unclipped.
		If (p2x - p1x) <> 0 Then
			cf = (p2y - p1y) / (p2x - p1x)
		Else
			cf = 0
		End If
		
		If cf > 0 And (p2x - p1x) > 0 Then
			If p2y > (ogy + hgra) Then
				p2y = ogy + hgra
				p2x = (p2y - p1y) / cf + p1x
			End If
			' This runs after the y clamp, so a point that is still past the right edge after
			' sliding along the line is pulled back and its y is recomputed from the same slope.
			If p2x > ogx + lgra Then
				p2x = ogx + lgra
				p2y = p1y + (cf * (p2x - p1x))
			End If
			' The start point slides along the line toward the already-clipped end point, using
			' the same cf.
			If p1y < ogy Then
				p1y = ogy
				p1x = p2x - ((p2y - p1y) / cf)
			End If
			If p1x < ogx Then
				p1x = ogx
				p1y = p2y - ((cf * (p2x - p1x)))
			End If
		End If
		
		If cf < 0 And (p2x - p1x) > 0 Then
			If p2y < ogy Then
				p2y = ogy
				p2x = (p2y - p1y) / cf + p1x
			End If
			If p2x > ogx + lgra Then
				p2x = ogx + lgra
				p2y = p1y + (cf * (p2x - p1x))
			End If
			If p1y > ogy + hgra Then
				p1y = ogy + hgra
				p1x = p2x - ((p2y - p1y) / cf)
			End If
			If p1x < ogx Then
				p1x = ogx
				p1y = p2y - ((cf * (p2x - p1x)))
			End If
		End If
		
		If cf > 0 And (p2x - p1x) < 0 Then
			If p2y < ogy Then
				p2y = ogy
				p2x = (p2y - p1y) / cf + p1x
			End If
			If p2x < ogx Then
				p2x = ogx
				p2y = p1y + (cf * (p2x - p1x))
			End If
			If p1y > ogy + hgra Then
				p1y = ogy + hgra
				p1x = p2x - ((p2y - p1y) / cf)
			End If
			If p1x > ogx + lgra Then
				p1x = ogx + lgra
				p1y = p2y - ((cf * (p2x - p1x)))
			End If
		End If
		
		If cf < 0 And (p2x - p1x) < 0 Then
			If p2y > ogy + hgra Then
				p2y = ogy + hgra
				p2x = (p2y - p1y) / cf + p1x
			End If
			If p2x < ogx Then
				p2x = ogx
				p2y = p1y + (cf * (p2x - p1x))
			End If
			If p1y < ogy Then
				p1y = ogy
				p1x = p2x - ((p2y - p1y) / cf)
			End If
			If p1x > ogx + lgra Then
				p1x = ogx + lgra
				p1y = p2y - ((cf * (p2x - p1x)))
			End If
		End If
		
	End Sub
	
	
	''' <summary>
	''' Zeroes the line points, gives xprec, yprec and origyfib the same start value, then clears
	''' the area tooltip with a two-second auto-pop delay.
	''' </summary>
	Public Sub ClearVarGraph()
		linep1x = 0
		linep1y = 0
		linep2x = 0
		linep2y = 0
		linep3x = 0
		linep3y = 0
		xprec = 20000
		yprec = 20000
		origyfib = 20000
		
		Dim timer1 As ToolTip = NuovoToolTipArea()
		
		timer1.AutoPopDelay = 2000
		
		timer1.ToolTipTitle = ""
		timer1.SetToolTip(area, "")
	End Sub
	
	
	Private Sub t_data1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_data1.ValueChanged
		On Error Resume Next
		If flagregen Then
			area.Refresh()
		End If
	End Sub
	
	
	Private Sub t_data2_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles t_data2.ValueChanged
		On Error Resume Next
		If flagregen Then
			area.Refresh()
		End If
	End Sub
	
	
	Private Sub combo3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles combo3.SelectedIndexChanged
		On Error Resume Next
		' The selection is stored in tipovisg even while flagregen is off; only the repaint waits
		' on the flag.
		tipovisg = combo3.SelectedIndex
		If flagregen Then
			area.Refresh()
		End If
	End Sub
	
	Private Sub combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles combo1.SelectedIndexChanged
		On Error Resume Next
		If flagregen Then
			area.Refresh()
		End If
	End Sub
	''' <summary>
	''' Returns the smallest of three values boxed as Object. When the first two are equal it keeps
	''' valyy, and (3,3,1) gives 1.
	''' </summary>
	Public Function CheckMin(ByVal valxx As Single, ByVal valyy As Single, ByVal valzz As Single) As Object
		On Error Resume Next
		Dim Outmin As Object
		If valxx < valyy Then
			Outmin = valxx
		Else
			Outmin = valyy
		End If
		If valzz < Outmin Then
			Outmin = valzz
		End If
		
		CheckMin = Outmin
	End Function
	
	Public Function CheckMax(ByVal valxx As Single, ByVal valyy As Single, ByVal valzz As Single) As Object
		On Error Resume Next
		Dim Outmax As Object
		If valxx > valyy Then
			Outmax = valxx
		Else
			Outmax = valyy
		End If
		If valzz > Outmax Then
			Outmax = valzz
		End If
		
		CheckMax = Outmax
	End Function
End Class
