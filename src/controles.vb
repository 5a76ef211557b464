''' <summary>
''' Nests three WinForms controls: an LED-style button, a checkbox and a button copied from a
''' template, each carrying an integer index given at construction. The index lets a caller tell
''' apart many instances created from the same class. The LED keeps its Boolean status and Byte
''' valor in step, and each change loads a green or black bitmap from pictures/botones under the
''' application directory. The checkbox reports its checked state as 0 or 1.
''' </summary>
Public Class controles

    Public Class led
        Inherits Button

        Private statusv As Boolean
        Private indexv As Integer
        Private valorv As Byte

        Public Property status() As Boolean
            Get
                Return statusv
            End Get
            Set(ByVal value As Boolean)
                statusv = value
                valorv = 0
                ' Writing True goes through the valor setter, which sets statusv again and loads
                ' the green image before the block below loads it a second time.
                If value = True Then valor = 1
                If value = True Then
                    ' Image.FromFile throws if the bitmap is missing, so every status or valor
                    ' change, and construction, needs these files beside the executable.
                    Me.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenled.bmp")
                Else
                    Me.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/blackled1.bmp")
                End If
            End Set
        End Property
        Public ReadOnly Property index() As Integer
            Get
                Return indexv
            End Get
        End Property
        Public Property valor() As Byte
            Get
                Return valorv
            End Get
            Set(ByVal value As Byte)
                statusv = False
                valorv = value
                ' Only exactly 1 counts as on; for example, valor = 2 leaves status False and
                ' shows the black LED, while valor still returns 2.
                If value = 1 Then statusv = True
                If value = 1 Then
                    Me.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/greenled.bmp")
                Else
                    Me.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/blackled1.bmp")
                End If
            End Set
        End Property
        Sub New(ByVal indice As Integer, ByVal location As Point)
            Me.Size = New Point(24, 12)
            Me.Location = location
            indexv = indice
            ' Goes through the status setter, so valorv starts at 0 and the black image is shown.
            status = False
            Me.FlatAppearance.BorderSize = 0
            Me.FlatStyle = FlatStyle.Popup
            Me.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/pictures/botones/blackled1.bmp")
        End Sub
    End Class
    Public Class checkb
        Inherits CheckBox
        Private indexv As Integer
        Private valor As Byte
        Public ReadOnly Property index() As Integer
            Get
                Return indexv
            End Get
        End Property
        Public ReadOnly Property value() As Integer
            Get
                ' Recomputed from Checked on every read, so the stored field never lags the box.
                valor = 0
                If Checked = True Then valor = 1
                Return valor
            End Get
        End Property
        Sub New(ByVal indice As Integer, ByVal location As Point)
            Me.Size = New Point(60, 20)
            Me.Location = location
            indexv = indice
        End Sub
    End Class
    Public Class ButtonArray
        Inherits Button
        Private indexv As Integer
        Public Property index() As Integer
            Get
                ' In VB, assigning to the property's own name sets the getter's return value.
                Index = indexv
            End Get
            Set(ByVal Value As Integer)
                indexv = Value
            End Set
        End Property
        Sub New(ByVal indice As Integer, ByVal control As Button)
            ' control es el botón que se usa como plantilla
            Me.Size = control.Size
            ' The copy sits exactly over the template until the caller moves it.
            Me.Location = control.Location
            Me.Image = control.Image
            Me.FlatAppearance.BorderColor = control.FlatAppearance.BorderColor
            Me.FlatAppearance.BorderSize = control.FlatAppearance.BorderSize
            Me.FlatStyle = control.FlatStyle        'Style
            indexv = indice
        End Sub
    End Class
End Class
