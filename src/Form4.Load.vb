Option Explicit On
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the start position for Form4_Closing, takes the point view from Form1 (MKFO4), centres
    ''' the scroll bars (400 of 800 puts the origin in the middle of the picture) and starts on the standard
    ''' preset, so the first redraw draws.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DefX = Me.Left
        DefY = Me.Top
        MKF4 = MKFO4
        For Each SB As ScrollBar In New ScrollBar() {HScrollBar1, VScrollBar1, HScrollBar2, VScrollBar2}
            SB.Maximum = 800
            SB.Value = 400
        Next
        MenuItem4.Checked = True
        SCAL = 30
        SCALPLUS = 0
        DrawFlag = True
    End Sub

    Private Sub MenuItemS10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemS10.Click
        ' Checked still holds the state from before this click, so a second click on an already
        ' ticked 10 % unticks every scale and leaves a blank picture.
        If MenuItemS10.Checked Then
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = False
            PictureBox1.CreateGraphics.Clear(Color.White)
        Else
            ' Untick all other scales so only one shows as selected.
            MenuItemS200.Checked = False
            MenuItemS175.Checked = False
            MenuItemS150.Checked = False
            MenuItemS125.Checked = False
            MenuItemS100.Checked = False
            MenuItemS75.Checked = False
            MenuItemS50.Checked = False
            MenuItemS25.Checked = False
            MenuItemS10.Checked = True
            PictureBox1.CreateGraphics.Clear(Color.White)
            ' Both scales are set before the redraw so the new plot is drawn at 10 %.
            XSCALEX = 0.1
            YSCALEY = 0.1
            PictureBox1.Refresh()
            GraphicRedraw()
        End If
    End Sub

End Class
