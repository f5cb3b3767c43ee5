Option Explicit On
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Math

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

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
