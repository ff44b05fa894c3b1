''' <summary>
''' Three Button subclasses share one flat, transparent look in which a 1-pixel border appears only
''' while the pointer is over the button. Each constructor sets up the look once, and the MouseEnter
''' and MouseLeave overrides change BorderSize before calling the base handler, so the normal events
''' still reach subscribers. The first two classes also show a fixed resource image at the bottom
''' left, with empty text and a hand cursor. Uc_Btn_Mid keeps only the shared look and cursor, so
''' its image and text are set by whatever code places it.
''' </summary>
Public Class UC_Btn_Down_base
    Inherits System.Windows.Forms.Button
    ''' <summary>
    ''' BorderSize only has an effect here because the constructor sets FlatStyle to Flat; with
    ''' another style this hover border would not appear.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        Me.FlatAppearance.BorderSize = 1
        MyBase.OnMouseEnter(e)
    End Sub
    ''' <summary>
    ''' Resetting to 0, the same value the constructor sets, limits the border to the time the
    ''' pointer is inside the button.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        Me.FlatAppearance.BorderSize = 0
        MyBase.OnMouseLeave(e)
    End Sub
    Sub New()
        MyBase.New()
        Me.FlatStyle = Windows.Forms.FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        ' Transparent hover and press colours stop the flat style from tinting the button, so the
        ' border is the only visible hover feedback.
        Me.FlatAppearance.MouseDownBackColor = Color.Transparent
        Me.FlatAppearance.MouseOverBackColor = Color.Transparent
        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.Stretch
        '---------------------------------------------------------------------------
        Me.TextAlign = ContentAlignment.BottomLeft
        Me.TextImageRelation = TextImageRelation.ImageBeforeText
        Me.ImageAlign = ContentAlignment.BottomLeft

        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.FlatStyle = Windows.Forms.FlatStyle.Flat
        Me.Image = My.Resources.主窗口右边_基础资料
        ' Text is cleared so that only the image is shown.
        Me.Text = ""
        Me.Cursor = Cursors.Hand

    End Sub

End Class
''' <summary>
''' Behaves the same as UC_Btn_Down_base; only the resource image differs.
''' </summary>
Public Class UC_Btn_Down_report
    Inherits System.Windows.Forms.Button
    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        Me.FlatAppearance.BorderSize = 1
        MyBase.OnMouseEnter(e)
    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        Me.FlatAppearance.BorderSize = 0
        MyBase.OnMouseLeave(e)
    End Sub
    Sub New()
        MyBase.New()
        Me.FlatStyle = Windows.Forms.FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.FlatAppearance.MouseDownBackColor = Color.Transparent
        Me.FlatAppearance.MouseOverBackColor = Color.Transparent
        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.Stretch
        '----------------------------------------------------------------------------
        Me.TextAlign = ContentAlignment.BottomLeft
        Me.TextImageRelation = TextImageRelation.ImageBeforeText
        Me.ImageAlign = ContentAlignment.BottomLeft

        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.FlatStyle = Windows.Forms.FlatStyle.Flat
        Me.Image = My.Resources.主窗口右边_报表
        Me.Text = ""
        Me.Cursor = Cursors.Hand
    End Sub
End Class
Public Class Uc_Btn_Mid
    Inherits System.Windows.Forms.Button
    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)
        Me.FlatAppearance.BorderSize = 1
        MyBase.OnMouseEnter(e)
    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        Me.FlatAppearance.BorderSize = 0
        MyBase.OnMouseLeave(e)
    End Sub
    Sub New()
        MyBase.New()
        Me.FlatStyle = Windows.Forms.FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Me.FlatAppearance.MouseDownBackColor = Color.Transparent
        Me.FlatAppearance.MouseOverBackColor = Color.Transparent
        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.Cursor = Cursors.Hand
    End Sub

End Class
