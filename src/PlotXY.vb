''' <summary>
''' Draws line traces of samples on a control, scaling each value by height/(maxy+1) and stepping
''' scalex = width/maxx pixels per sample, then taking tamy minus the result because screen y grows
''' downward: with height 256 and maxy 255, value 100 lands at y 156. drawpoint and drawpoints join
''' each point to the shared oldx/oldy, while drawmaster reads four hex digits per channel from each
''' record and keeps each channel's last y in oldyM. When oldx reaches tamx, drawmaster restarts at
''' 0 and redraws the grid via cuadricula, mirroring x when bPlotRightToLeft is set.
''' </summary>
Public Class plotxy
    Private graficar As Graphics
    Private myPen As Pen = New Pen(Color.Red)
    Private varx, vary, indexv As Int32
    Private scaley, scalex As Double
    Private tamy, tamx As Int32
    Private oldxM(13), oldyM(13) As Int32
    Public ReadOnly Property index() As Int32
        Get
            index = Me.indexv
        End Get
    End Property

    Public Property maxy() As Int32
        Get
            maxy = tamy
        End Get
        Set(ByVal Value As Int32)
            tamy = Value
        End Set
    End Property
    Public Property xpan() As Int32
        Get
            xpan = CInt(scalex)
        End Get
        Set(ByVal Value As Int32)
            scalex = Value
        End Set
    End Property
    Public Property maxx() As Int32
        Get
            maxx = tamx
        End Get
        Set(ByVal Value As Int32)
            tamx = Value
        End Set
    End Property
    Public Property x() As Int32
        Get
            x = Me.oldx
        End Get
        Set(ByVal Value As Int32)
            oldx = Value
        End Set
    End Property
    Private oldx, oldy As Int32
    Public Sub drawpoint(ByVal x As Int32, ByVal y As Int32)
        y = CInt(y * scaley)
        y = tamy - y
        x = CInt(oldx + scalex)
        graficar.DrawLine(myPen, oldx, oldy, x, y)
        oldx = x
        oldy = y
    End Sub
    Public Sub drawpoints(ByRef arrayY As Int32(), ByVal item_inicio As Integer, ByVal numeroelementos As Integer)
        Dim i As Int32
        Dim cox, coy As Int32
        For i = item_inicio To item_inicio + numeroelementos
            coy = CInt(arrayY(i) * scaley)
            coy = tamy - coy
            cox = CInt(oldx + scalex)
            graficar.DrawLine(myPen, oldx, oldy, cox, coy)
            oldx = cox
            oldy = coy
        Next i
    End Sub
    Public Sub drawmaster(ByVal sMasterADCRead As String(), ByVal ADCSelected As Boolean(), ByVal channels As Int32())

        Dim Val As Int32
        Dim coy, cox As Int32

        Dim PensUsed(13) As Pen
        PensUsed(0) = Pens.Red
        PensUsed(1) = Pens.Green
        PensUsed(2) = Pens.Brown
        PensUsed(3) = Pens.Blue
        PensUsed(4) = Pens.Yellow
        PensUsed(5) = Pens.White
        PensUsed(6) = Pens.Chocolate
        PensUsed(7) = Pens.Coral
        PensUsed(8) = Pens.Orange
        PensUsed(9) = Pens.Violet
        PensUsed(10) = Pens.Aqua
        PensUsed(11) = Pens.Gray
        PensUsed(12) = Pens.Cyan
        PensUsed(13) = Pens.DarkViolet

        Dim MaxValue As Boolean
        Try
            For A As Integer = 0 To UBound(sMasterADCRead)
                For B As Integer = 0 To UBound(channels) - 1
                    Application.DoEvents()
                    Val = CInt(Conversion.Val("&H" & Mid(sMasterADCRead(A), ((B) * 4) + 1, 4)))
                    If Val > 255 Then MaxValue = True
                    coy = CInt(Val * scaley)
                    coy = tamy - coy
                    If coy < 0 Then coy = 1
                    ' In both directions oldx is the distance already plotted, so the trace wraps
                    ' when it reaches the far edge.
                    If bPlotRightToLeft = False Then
                        If oldx >= tamx Then oldx = 0 : cuadricula()
                    Else
                        If oldx >= tamx Then oldx = 0 : cuadricula()
                    End If
                    If bPlotRightToLeft = False Then
                        cox = CInt(oldx + scalex)
                    Else
                        cox = CInt(tamx - (oldx + scalex))
                    End If

                    graficar.DrawLine(PensUsed(channels(B)), If(bPlotRightToLeft, tamx - oldx, oldx), oldyM(B), cox, coy)
                    oldyM(B) = coy
                Next B
                If bPlotRightToLeft = False Then
                    oldx = cox
                Else
                    oldx = tamx - cox
                End If
            Next A
        Catch ex As Exception
        End Try
    End Sub

    Public Sub cuadricula()
        Dim coy, cox As Int32
        graficar.Clear(Color.Black)
        ' TAMAÑO DE LA CUADRICULA
        For cox = &H0 To tamx Step CInt(tamx / 7)
            graficar.DrawLine(Pens.Gray, cox, 0, cox, tamy)
        Next cox
        cox = tamx - 1
        graficar.DrawLine(Pens.Gray, cox, 0, cox, tamy)

        For coy = &H0 To tamy Step CInt(tamy / 5)
            graficar.DrawLine(Pens.DarkGray, 0, coy, tamx, coy)
        Next coy
    End Sub
    Public Sub cuadriculaClear()
        Dim coy, cox As Int32
        graficar.Clear(Color.Black)
        ' TAMAÑO DE LA CUADRICULA
        For cox = &H0 To tamx Step CInt(tamx / 7)
            graficar.DrawLine(Pens.Gray, cox, 0, cox, tamy)
        Next cox
        cox = tamx - 1
        graficar.DrawLine(Pens.Gray, cox, 0, cox, tamy)

        For coy = &H0 To tamy Step CInt(tamy / 5)
            graficar.DrawLine(Pens.DarkGray, 0, coy, tamx, coy)
        Next coy

        oldx = 0
        For index As Int32 = 0 To 13
            If bPlotRightToLeft = False Then
                oldx = 0
            Else
                oldx = tamx
            End If
            oldyM(index) = tamy
        Next index
    End Sub

    Sub New(ByVal indice As Int32, ByVal control As Control, ByVal maxy As Int32, ByVal maxx As Int32, ByVal pencolor As Object)
        tamy = control.Height
        tamx = control.Width
        scaley = (control.Height) / (maxy + 1)
        scalex = (control.Width) / (maxx)
        ' Instantiate the graphics object.
        graficar = control.CreateGraphics()
        graficar.Clear(Color.Black)
        If bPlotRightToLeft = False Then
            oldx = 0
        Else
            oldx = control.Width
        End If
        oldy = control.Height
        Me.myPen = CType(pencolor, Pen)
        Me.indexv = indice

        For index As Int32 = 0 To 13
            If bPlotRightToLeft = False Then
                oldxM(index) = 0
            Else
                oldxM(index) = control.Width
            End If
            oldyM(index) = control.Height

        Next index

    End Sub
    Sub clear()
        graficar.Clear(Color.Black)

    End Sub

End Class
