' Handles part of the industrial form's interface: the USB status picture and the Y-axis labels.
' Moving the mouse over these controls shows help text through subPut_Help_control, placed from
' the mouse coordinates. Clicking lblY1 to lblY4 or Label34 calls subEscalaYV. subJM60Connected
' loads a green icon into picUSB, and the ADC enumeration numbers five operations.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math


Partial Public Class industrial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members take the default values 0 (Config_ADC) through 4 (Return_ADC_State).
    ''' </summary>
    Enum ADC
        Config_ADC
        Return_ADC_Config
        Start_ADC
        Stop_ADC
        Return_ADC_State
    End Enum

    Private Sub subJM60Connected()
        'Connected Green USB button
        If picUSB.Image IsNot Nothing Then picUSB.Image.Dispose()
        ' The path is built from the application's own folder, so FromFile throws if
        ' pictures/botones/greenicon.jpg is not present there.
        picUSB.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenicon.jpg")
    End Sub

    Private Sub picUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUSB.Click

    End Sub

    Private Sub picUSB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUSB.MouseMove
        ' The help text is placed to the left of the cursor: 250 pixels left for the connected
        ' message and 450 pixels left for the longer disconnected message.
        If bJM60_Working = True Then
            subPut_Help_control(picUSB, "JM60 is Connected and has Data Acquisition firmware", e.X - 250, e.Y + 5)
        Else
            subPut_Help_control(picUSB, "Connect JM60 MiniUSB cable to the USB PC and be sure JM60 has Data Acquisition Firmware", e.X - 450, e.Y + 10)
        End If
    End Sub

    Private Sub lblY5_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles lblY5.Layout

    End Sub

    ''' <summary>
    ''' Like the other Y labels, the help is placed 10 pixels to the right of the cursor at the same
    ''' height.
    ''' </summary>
    Private Sub lblY5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblY5.MouseMove
        subPut_Help_control(lblY5, "Click to change between Voltage value and ADC value", e.X + 10, e.Y)
    End Sub

    Private Sub lblY5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblY5.MouseUp

    End Sub

    ''' <summary>
    ''' lblY1 to lblY4 and Label34 all send their clicks to subEscalaYV, so a change made there
    ''' affects every one of these labels.
    ''' </summary>
    Private Sub lblY4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblY4.Click
        subEscalaYV()
    End Sub

    Private Sub lblY4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblY4.MouseMove
        subPut_Help_control(lblY4, "Click to change between Voltage value and ADC value", e.X + 10, e.Y)
    End Sub

    Private Sub lblY3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblY3.Click
        subEscalaYV()
    End Sub
    Private Sub lblY2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblY2.Click
        subEscalaYV()
    End Sub
    Private Sub lblY1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblY1.Click
        subEscalaYV()
    End Sub
    Private Sub Label34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label34.Click
        subEscalaYV()
    End Sub

    Private Sub lblY3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblY3.MouseMove
        subPut_Help_control(lblY3, "Click to change between Voltage value and ADC value", e.X + 10, e.Y)
    End Sub

    Private Sub lblY2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblY2.MouseMove
        subPut_Help_control(lblY2, "Click to change between Voltage value and ADC value", e.X + 10, e.Y)
    End Sub

    Private Sub lblY1_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles lblY1.Invalidated

    End Sub

    Private Sub lblY1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblY1.MouseMove
        subPut_Help_control(lblY1, "Click to change between Voltage value and ADC value", e.X + 10, e.Y)
    End Sub

    Private Sub Label34_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label34.MouseMove
        subPut_Help_control(Label34, "Click to change between Voltage value and ADC value", e.X + 10, e.Y)
    End Sub


End Class
