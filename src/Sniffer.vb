''' <summary>
''' Loads a capture of edge levels and tick counts from a fixed text file into parallel arrays and
''' draws it as a square-wave trace in GroupBox1. The user can drag across that trace either to
''' redraw a selected span enlarged in GroupBox2 or to read the time between two points. The mouse Y
''' band sets the mode (above 75 zooms, below 150 measures), as do Button5 and Button6. MouseDown
''' fixes the first record and raises a drag flag, MouseMove repaints the full trace with a
''' rectangle or two cursor lines on top, and MouseUp fixes the second record and zooms.
''' Pixel-to-tick conversion uses scalaori, which only full-trace drawing sets, so the trace must be
''' drawn before a drag finds records; the last three buttons only write colored sample text into
''' richTextBox1.
''' </summary>
Public Class Sniffer
    ''' <summary>
    ''' Edge level per record, from the first character of each line; level 0 is drawn at y 75 and 1
    ''' at y 150. Indexes run 0 to 2500, so at most 2501 records fit.
    ''' </summary>
    Dim datoedge(2500) As Integer
    Dim datotick(2500) As Double
    ''' <summary>
    ''' Record count of the last completed load; every drawing and search loop stops at totalreg -
    ''' 1, so leftover entries from an earlier, longer file are never read.
    ''' </summary>
    Dim totalreg As Integer
    ''' <summary>
    ''' Divisor applied to raw ticks at load: a raw 400 becomes 400 * (1 / 20) = 20.
    ''' </summary>
    Dim crystalfreq As Double = 20
    ''' <summary>
    ''' Pixels per tick unit of the full trace, refreshed by each full drawing; while it is still 0,
    ''' MouseDown divides by zero and no record matches.
    ''' </summary>
    Dim scalaori As Double
    ''' <summary>
    ''' elementozoom1 and elementozoom2 are record indexes at the drag start and at the current or
    ''' final point; xinirect is the drag start X.
    ''' </summary>
    Dim elementozoom1, elementozoom2, xinirect As Integer
    ''' <summary>
    ''' xfinanterior is the X of the last overlay repaint, used for the 5 px redraw threshold.
    ''' </summary>
    Dim dozoom As Boolean, xfinanterior As Integer
    Dim myPen As New Pen(Color.Green)
    Dim myPencuadrozoom As New Pen(Color.Aquamarine)
    Dim myPenzoom As New Pen(Color.GreenYellow)
    ''' <summary>
    ''' moveright holds the drag direction; zoomaply and meassureaply hold the chosen mode;
    ''' domeassure is true only while a measuring drag is under way.
    ''' </summary>
    Dim moveright, zoomaply, meassureaply, domeassure As Boolean
    Dim scalezoom As Integer

    Private Sub Sniffer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        abrir_archivo()
    End Sub

    Private Sub abrir_archivo()
        Dim oStream As System.IO.StreamReader
        Dim strArchivo As String = "c:\eltevel.txt"
        Dim linea As String
        Dim indice1, i As Integer
        Try
            ' A non-numeric tail makes CInt throw, and a line past index 2500 throws as well; the
            ' Catch then shows the message and totalreg keeps its earlier value.
            oStream = New IO.StreamReader(strArchivo)
            i = 0
            Do While oStream.EndOfStream = False
                ' After loading, Label1 still holds the last line index, which the drawing code
                ' later reads back with Val when it compares no gap.
                Label1.Text = i.ToString
                linea = oStream.ReadLine
                indice1 = InStr(linea, Chr(9))
                datoedge(i) = Mid(linea, 1, 1)
                ' A length of Len(linea) just takes the rest of the line, so "1 400" gives edge 1
                ' and tick 400 / 20 = 20.
                datotick(i) = CInt(Mid(linea, 3, Len(linea))) * (1 / crystalfreq)
                i = i + 1
            Loop
            totalreg = i
            oStream.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Nothing is drawn until a file with records has been loaded.
        If totalreg = 0 Then Exit Sub
        Dim gRaph2 As Graphics = GroupBox1.CreateGraphics()
        gRaph2.Clear(Color.Black)
        Dim vari As Integer
        Dim ancho, alto As Integer
        Dim vardt As Double = 1000000
        Dim yorigi As Integer = 75
        Dim xlinori As Integer
        Dim xliend, ylinfi As Integer
        Dim valtick, ylininico, ylinfinal As Integer
        Dim tope As Integer
        Dim variancho As Double
        Dim varialto As Integer
        ancho = GroupBox1.Size.Width
        alto = GroupBox1.Size.Height
        ' This maps time 0 to the last tick across the box width. For example, 697 px / 2000 gives
        ' about 0.35 px per unit.
        variancho = (ancho / datotick(totalreg - 1))
        scalaori = variancho
        xlinori = 0
        ylininico = yorigi
        xliend = 0
        ylinfinal = 0
        For vari = 0 To totalreg - 1 Step 1
            If vari > 0 Then
                ' The smallest gap between consecutive ticks is kept, and Label1's text is where
                ' it is stored, written as Val reads it back in any culture.
                If vardt > (datotick(vari) - datotick(vari - 1)) Then
                    vardt = datotick(vari) - datotick(vari - 1)
                    Label1.Text = vardt.ToString(Globalization.CultureInfo.InvariantCulture)
                End If
            End If
            ' Assigning the Double to an Integer rounds to the nearest pixel, with halves going to
            ' the even value.
            xliend = datotick(vari) * variancho
            gRaph2.DrawLine(myPen, xlinori, ylininico, xliend, ylininico)
            ' 75 + 75 * edge gives 75 for level 0 and 150 for level 1, so the vertical line joins
            ' the previous level to the new one at this tick.
            varialto = yorigi + yorigi * datoedge(vari)
            gRaph2.DrawLine(myPen, xliend, ylininico, xliend, varialto)
            xlinori = xliend
            ylininico = varialto
        Next
        ' Turns the smallest gap into its reciprocal scaled by 1,000,000: a gap of 0.5 gives
        ' 2000000. With a single record no gap is compared, so Val reads the index left in Label1,
        ' and a text of 0 gives Infinity.
        Label1.Text = CStr(1 / (Val(Label1.Text) / 1000000))
    End Sub

    ''' <summary>
    ''' Loading at form start means records exist before any button is pressed, but nothing is drawn
    ''' until Button2 or a mode button repaints.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        abrir_archivo()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub GroupBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseDown
        Dim vpix, vtiempo, vti As Double
        Dim varxial, vari As Integer
        Label2.Text = e.Location.X.ToString()
        ' The X value makes a round trip through Label2 and comes back via Val as an Integer.
        varxial = Val(Label2.Text)
        xinirect = varxial
        ' Divides the pixel by the full-trace scale to get tick units: at 0.35 px per unit, x 70
        ' gives 200.
        vpix = varxial / scalaori
        For vari = 0 To totalreg - 1 Step 1
            ' Picks the first record at or right of the click, and pushing vari past the end exits
            ' the loop. A click beyond the last tick leaves elementozoom1 at its previous value.
            If datotick(vari) >= vpix Then
                elementozoom1 = vari
                vari = totalreg + 10
            End If
        Next
        ' A drag starts only if an earlier move or button already chose a mode.
        If zoomaply Then
            dozoom = 1
        End If
        If meassureaply Then
            domeassure = 1
        End If
    End Sub

    Private Sub GroupBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseMove
        Dim gRaph As Graphics = GroupBox1.CreateGraphics()
        Dim lbltimeloc As Point
        ' The band test runs on every move, even mid-drag, so crossing into another band changes
        ' the mode MouseUp acts on. At exactly 75 or 150 neither branch runs and the cursor stays
        ' as it was.
        If e.Location.Y < 75 Then
            GroupBox1.Cursor = New Cursor(My.Application.Info.DirectoryPath + "\pictures\botones\magglass.cur")
            zoomaply = True
            meassureaply = False
            Dim myPen As New Pen(Color.Green)
            Dim myPencuadrozoom As New Pen(Color.Aquamarine)
            Dim myPenzoom As New Pen(Color.GreenYellow)
            lbltime.Visible = False
        End If
        If e.Location.Y > 150 Then
            GroupBox1.Cursor = New Cursor(My.Application.Info.DirectoryPath + "\pictures\botones\regle2.cur")
            meassureaply = True
            zoomaply = False
            Dim myPen As New Pen(Color.Green)
            Dim myPenline As New Pen(Color.Yellow)
            Dim myPenzoom As New Pen(Color.GreenYellow)
            lbltime.Visible = True
            lbltime.Text = ""
        End If
        If e.Location.Y > 75 And e.Location.Y < 150 Then
            GroupBox1.Cursor = Cursors.Arrow
        End If
        If dozoom Then
            ' Direction relative to the drag start; subgraficar uses it to order the two indexes.
            If (xinirect - e.Location.X) > 0 Then
                moveright = 0
            Else
                moveright = 1
            End If
            ' Repaints only after X has moved more than 5 px since the last repaint, because each
            ' repaint clears and redraws the whole trace; the overlay is drawn afterwards so it
            ' stays on top.
            If (Math.Abs(e.Location.X - xfinanterior) > 5) Then
                xfinanterior = e.Location.X
                subprigraf()    'redibuja el grafico en aux
                If moveright Then
                    gRaph.DrawRectangle(myPencuadrozoom, xinirect, 2, e.Location.X - xinirect, GroupBox1.Size.Height() - 5)    'deja el cuadro seleccion de zoom aux
                Else
                    ' For a leftward drag the rectangle starts at the current X with an absolute
                    ' width, keeping the width positive.
                    gRaph.DrawRectangle(myPencuadrozoom, e.Location.X, 2, Math.Abs(e.Location.X - xinirect), GroupBox1.Size.Height() - 5)    'deja el cuadro seleccion de zoom aux
                End If
            End If
        End If
        If domeassure Then
            If (xinirect - e.Location.X) > 0 Then
                moveright = 0
            Else
                moveright = 1
            End If
            If (Math.Abs(e.Location.X - xfinanterior) > 5) Then
                xfinanterior = e.Location.X
                subprigraf()    'redibuja el grafico en aux
                If moveright Then
                    gRaph.DrawLine(myPenzoom, xinirect, 20, xinirect, GroupBox1.Size.Height() - 20)
                    gRaph.DrawLine(myPenzoom, e.Location.X, 20, e.Location.X, GroupBox1.Size.Height() - 20)
                Else
                    gRaph.DrawLine(myPenzoom, e.Location.X, 20, e.Location.X, GroupBox1.Size.Height() - 20)
                    gRaph.DrawLine(myPenzoom, xinirect, 20, xinirect, GroupBox1.Size.Height() - 20)
                End If
            End If
            Dim vpix, vtiempo, vti As Double
            Dim varxial, vari As Integer
            Label3.Text = e.Location.X.ToString()
            varxial = Val(Label3.Text)
            vpix = varxial / scalaori
            ' Same first-record-at-or-after search as MouseDown, here updating the second index on
            ' every move.
            For vari = 0 To totalreg - 1 Step 1
                If datotick(vari) >= vpix Then
                    elementozoom2 = vari
                    vari = totalreg + 10
                End If
            Next
            lbltime.Visible = True
            lbltimeloc = New Point
            lbltimeloc.X = e.Location.X + 20
            lbltimeloc.Y = e.Location.Y + 5
            lbltime.Location = lbltimeloc
            ' The tick difference divided by 1000 is shown as ms: ticks 2000 and 5000 give "3ms".
            lbltime.Text = CStr(Math.Abs(datotick(elementozoom1) - datotick(elementozoom2)) / 1000) + "ms"
        End If
        gRaph.Dispose()
    End Sub

    Private Sub GroupBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseUp
        Dim vpix, vtiempo, vti As Double
        Dim varxial, vari As Integer
        ' Assigning 0 to these Boolean flags sets them False, ending any drag.
        dozoom = 0
        domeassure = 0
        Label3.Text = e.Location.X.ToString()
        varxial = Val(Label3.Text)
        vpix = varxial / scalaori

        For vari = 0 To totalreg - 1 Step 1
            If datotick(vari) >= vpix Then
                elementozoom2 = vari
                vari = totalreg + 10
            End If
        Next
        ' zoomaply reflects the band at the last move, not the band where the drag began. A click
        ' with no span between its two edges has nothing to zoom into.
        If zoomaply And datotick(elementozoom1) <> datotick(elementozoom2) Then
            subgraficar(elementozoom1, elementozoom2)
        End If
    End Sub

    ''' <summary>
    ''' Redraws records elemento1 to elemento2 in GroupBox2, stretched to GroupBox1's width so the
    ''' first selected record sits at x 0 and the last at the right edge.
    ''' </summary>
    Private Sub subgraficar(ByVal elemento1 As Integer, ByVal elemento2 As Integer)
        Dim gRaph As Graphics = GroupBox2.CreateGraphics()
        gRaph.Clear(Color.Black)
        Dim vari, modo As Integer
        Dim ancho, alto As Integer
        Dim vardt, variancho As Double
        Dim varialto As Integer
        Dim yorigi As Integer = 75
        Dim xlinori As Integer
        Dim xliend, ylinfi As Integer
        Dim valtick, ylininico, ylinfinal As Integer
        Dim tope As Integer
        ancho = GroupBox1.Size.Width
        alto = GroupBox1.Size.Height
        ' A leftward drag leaves the end index below the start index, so swapping lets the loop
        ' run upward and keeps the span positive.
        If Not moveright Then
            tope = elemento1
            elemento1 = elemento2
            elemento2 = tope
        End If
        ' For width 697 and ticks 1000 to 3000 the scale is 0.3485, so tick 2000 maps to 348.5 and
        ' rounds to 348.
        variancho = (ancho / (datotick(elemento2) - datotick(elemento1)))
        scalezoom = variancho
        xlinori = 0
        ylininico = yorigi
        xliend = 0
        ylinfinal = 0
        vardt = 1000000
        For vari = elemento1 To elemento2 Step 1
            ' For a selection that does not start at record 0, the gap to the record just before
            ' the selection is also counted.
            If vari > 0 Then
                If vardt > (datotick(vari) - datotick(vari - 1)) Then
                    vardt = datotick(vari) - datotick(vari - 1)
                    Label1.Text = vardt.ToString(Globalization.CultureInfo.InvariantCulture)
                End If
            End If
            ' Positions are measured from the first selected tick rather than from time 0.
            xliend = (datotick(vari) - datotick(elemento1)) * variancho
            gRaph.DrawLine(myPenzoom, xlinori, ylininico, xliend, ylininico)
            varialto = yorigi + yorigi * datoedge(vari)
            gRaph.DrawLine(myPen, xliend, ylininico, xliend, varialto)
            xlinori = xliend
            ylininico = varialto
        Next
        ' Same reciprocal value as the full trace, but taken from gaps inside the selection and
        ' the one just before it.
        Label1.Text = CStr(1 / (Val(Label1.Text) / 1000000))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim gg As Graphics = GroupBox1.CreateGraphics
        ' A fixed 100 x 100 red square is drawn straight onto GroupBox1, and the next full repaint
        ' clears it.
        gg.DrawRectangle(System.Drawing.Pens.Red, 100, 100, 100, 100)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    ''' <summary>
    ''' Repaints the full trace the same way Button2 does, but also disposes its Graphics. MouseMove
    ''' calls it on each overlay step and the mode buttons call it too.
    ''' </summary>
    Private Sub subprigraf()
        If totalreg = 0 Then Exit Sub
        Dim gRaph2 As Graphics = GroupBox1.CreateGraphics()
        gRaph2.Clear(Color.Black)
        Dim vari As Integer
        Dim ancho, alto As Integer
        Dim vardt As Double = 1000000
        Dim yorigi As Integer = 75
        Dim xlinori As Integer
        Dim xliend, ylinfi As Integer
        Dim valtick, ylininico, ylinfinal As Integer
        Dim tope As Integer
        Dim variancho As Double
        Dim varialto As Integer
        ancho = GroupBox1.Size.Width
        alto = GroupBox1.Size.Height
        variancho = (ancho / datotick(totalreg - 1))
        ' Refreshing scalaori here keeps the MouseDown and MouseUp pixel-to-tick conversion
        ' matched to the current box width.
        scalaori = variancho
        xlinori = 0
        ylininico = yorigi
        xliend = 0
        ylinfinal = 0
        For vari = 0 To totalreg - 1 Step 1
            If vari > 0 Then
                If vardt > (datotick(vari) - datotick(vari - 1)) Then
                    vardt = datotick(vari) - datotick(vari - 1)
                    Label1.Text = vardt.ToString(Globalization.CultureInfo.InvariantCulture)
                End If
            End If
            xliend = datotick(vari) * variancho
            gRaph2.DrawLine(myPen, xlinori, ylininico, xliend, ylininico)
            varialto = yorigi + yorigi * datoedge(vari)
            gRaph2.DrawLine(myPen, xliend, ylininico, xliend, varialto)
            xlinori = xliend
            ylininico = varialto
        Next
        Label1.Text = CStr(1 / (Val(Label1.Text) / 1000000))
        gRaph2.Dispose()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Zoom mode chosen by button; the next mouse move in another band still overrides it.
        subprigraf()
        GroupBox1.Cursor = New Cursor(My.Application.Info.DirectoryPath + "\pictures\botones\magglass.cur")
        zoomaply = True
        meassureaply = False
        Dim myPen As New Pen(Color.Green)
        Dim myPencuadrozoom As New Pen(Color.Aquamarine)
        Dim myPenzoom As New Pen(Color.GreenYellow)
        lbltime.Visible = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Measure mode chosen by button; the time label stays empty until a measuring drag moves.
        subprigraf()
        GroupBox1.Cursor = New Cursor(My.Application.Info.DirectoryPath + "\pictures\botones\regle2.cur")
        meassureaply = True
        zoomaply = False
        Dim myPen As New Pen(Color.Green)
        Dim myPenline As New Pen(Color.Yellow)
        Dim myPenzoom As New Pen(Color.GreenYellow)
        lbltime.Visible = True
        lbltime.Text = ""
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub GroupBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseMove

    End Sub

    Private Sub rtb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles richTextBox1.TextChanged

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        richTextBox1.Clear()

        ' Write a selected bulleted string.
        '' We will change formatting, so we need to add plain text first.
        '' Now the added text will be formatted with current settings 
        '' of selection font and color.

        ' Change selection font.
        richTextBox1.SelectionFont = New Font("Arial", 16)

        ' Add plain text.
        richTextBox1.SelectedText = "The following is a list of bulleted items:" + ControlChars.Cr

        ' Change selection font again.
        richTextBox1.SelectionFont = New Font("Arial", 12)

        ' Set the bullet style.
        richTextBox1.SelectionBullet = True

        ' Change selection color.
        richTextBox1.SelectionColor = Color.Red

        ' Add bulleted text.
        richTextBox1.SelectedText = "Apples" + ControlChars.Cr

        ' Change selection font and color.
        richTextBox1.SelectionFont = New Font("Arial", 12)
        richTextBox1.SelectionColor = Color.Orange

        ' Add more bulleted text.
        richTextBox1.SelectedText = "Oranges" + ControlChars.Cr

        ' Change selection font and color.
        richTextBox1.SelectionFont = New Font("Arial", 12)
        richTextBox1.SelectionColor = Color.Purple

        ' Add more bulleted text.
        richTextBox1.SelectedText = "Grapes" + ControlChars.Cr

        ' Turn bullet off.
        richTextBox1.SelectionBullet = False

        ' Revert font.
        richTextBox1.SelectionFont = New Font("Arial", 16)

        ' Append plain text.
        richTextBox1.SelectedText = "Bulleted Text Complete!"

        ' "uno" follows "Bulleted Text Complete!" on the same line in 16 pt with no bullet, since
        ' no break is added.
        richTextBox1.SelectedText = "uno"
        ' Color set after the last insertion applies only to text later entered at the caret.
        richTextBox1.SelectionColor = Color.Red
    End Sub

    ''' <summary>
    ''' With no Handles clause, this runs only if attached elsewhere; the text goes in at the caret
    ''' with whatever font and bullet state the selection has.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        richTextBox1.SelectionColor = Color.Red
        ' Add bulleted text.
        richTextBox1.SelectedText = "Apples" + ControlChars.Cr

        ' Change selection color.
        richTextBox1.SelectionColor = Color.Orange

        ' Add more bulleted text.
        richTextBox1.SelectedText = "Oranges" + ControlChars.Cr

        ' Change selection color.
        richTextBox1.SelectionColor = Color.Purple

        ' Add more bulleted text.
        richTextBox1.SelectedText = "Grapes" + ControlChars.Cr
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The same three colors are inserted inline, separated by spaces, at the current caret.
        richTextBox1.SelectionColor = Color.Red
        ' Add text.
        richTextBox1.SelectedText = "Apples "

        ' Change selection color.
        richTextBox1.SelectionColor = Color.Orange

        ' Add more text.
        richTextBox1.SelectedText = "Oranges "

        ' Change selection color.
        richTextBox1.SelectionColor = Color.Purple

        ' Add more text.
        richTextBox1.SelectedText = "Grapes "
    End Sub
End Class
