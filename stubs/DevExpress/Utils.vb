' Stands in for DevExpress WinForms (DevExpress.Utils, DevExpress.LookAndFeel): appearance, format and shortcut objects.
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum
    Public Enum HorzAlignment
        [Default] = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum
    Public Enum VertAlignment
        [Default] = 0
        Top = 1
        Center = 2
        Bottom = 3
    End Enum
    Public Enum FormatType
        None = 0
        Numeric = 1
        DateTime = 2
        Custom = 3
    End Enum
    Public Enum ToolTipAnchor
        [Default] = 0
        BoundsBased = 1
        Cursor = 2
        [Object] = 3
    End Enum
    Public Enum Locations
        [Default] = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
    End Enum
    Public Enum GroupStyle
        [Default] = 0
        Light = 1
        Title = 2
        Card = 3
    End Enum
    Public Enum GroupElementLocation
        [Default] = 0
        BeforeText = 1
        AfterText = 2
    End Enum
    Public Enum WordWrap
        [Default] = 0
        NoWrap = 1
        Wrap = 2
    End Enum

    Partial Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Public Function GetDisplayText(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If FormatString <> "" AndAlso TypeOf v Is IFormattable Then
                Try
                    Dim f = FormatString
                    If f.Contains("{") Then Return String.Format(f, v)
                    Return CType(v, IFormattable).ToString(f, Nothing)
                Catch
                End Try
            End If
            Return v.ToString()
        End Function
    End Class

    Partial Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property VAlignment As VertAlignment
        Public Property WordWrap As WordWrap
        Public Function ToContent() As ContentAlignment
            Select Case HAlignment
                Case HorzAlignment.Center : Return ContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return ContentAlignment.MiddleRight
                Case Else : Return ContentAlignment.MiddleLeft
            End Select
        End Function
    End Class

    Partial Public Class AppearanceOptions
        Public Property UseTextOptions As Boolean
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseImage As Boolean
    End Class

    Partial Public Class AppearanceObject
        Public Event Changed As EventHandler
        Private _back As Color = Color.Empty, _fore As Color = Color.Empty, _font As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(v As Color)
                _back = v : Options.UseBackColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(v As Color)
                _fore = v : Options.UseForeColor = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(v As Font)
                _font = v : Options.UseFont = True : RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        ''' <summary>
        ''' BackColor2, BorderColor and Image are plain properties in this stub. Setting them turns
        ''' on no Options flag and raises no Changed. In DevExpress, assigning BorderColor or Image
        ''' turns on UseBorderColor or UseImage.
        ''' </summary>
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property Image As Image
        ''' <summary>
        ''' This Assign copies neither Image, WordWrap nor the Options flags, and the Use flags stay
        ''' as they were. DevExpress's Assign copies every appearance setting together with its
        ''' options.
        ''' </summary>
        Public Sub Assign(a As AppearanceObject)
            _back = a._back : _fore = a._fore : _font = a._font : BackColor2 = a.BackColor2 : BorderColor = a.BorderColor
            TextOptions.HAlignment = a.TextOptions.HAlignment : TextOptions.VAlignment = a.TextOptions.VAlignment
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Sub ApplyTo(c As Control)
            If Not _back.IsEmpty Then c.BackColor = _back
            If Not _fore.IsEmpty Then c.ForeColor = _fore
            If _font IsNot Nothing Then c.Font = _font
        End Sub
    End Class

    Partial Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Partial Public Class KeyShortcut
        Public ReadOnly Property Key As Keys
        Public Sub New()
        End Sub
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub
        Public ReadOnly Property IsExist As Boolean
            Get
                Return Key <> Keys.None
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.LookAndFeel
    Partial Public Class DXSkinColors
        ''' <summary>
        ''' These are fixed colors in this stub; in DevExpress these properties give colors taken
        ''' from the active skin.
        ''' </summary>
        Public Class ForeColors
            Public Shared ReadOnly Property Question As Color = Color.SteelBlue
            Public Shared ReadOnly Property Warning As Color = Color.DarkOrange
        End Class
        Public Class FillColors
            Public Shared ReadOnly Property Danger As Color = Color.FromArgb(214, 69, 65)
            Public Shared ReadOnly Property Warning As Color = Color.LightYellow
        End Class
    End Class
End Namespace
