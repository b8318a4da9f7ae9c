' Supplies caller-chosen gradient colors for professional-style tool strip painting by overriding
' entries of the color table. Each color is set through a write-only property that stores it in a
' private field, and the matching read-only override returns that field whenever the table is
' queried. A color read before it is set comes back as the default Color value, Color.Empty.
Imports System.Xml.Serialization
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Public Class CustomProfessionalRenderer
    Inherits ProfessionalColorTable
    ''' <summary>
    ''' Color1 to Color3 hold the tool strip begin, middle and end gradient colors, written only
    ''' through the tsGradient setters.
    ''' </summary>
    Dim Color1, Color2, Color3 As Color
    ''' <summary>
    ''' Color4 and Color5 back the two-stop menu strip gradient, which has no middle color.
    ''' </summary>
    Dim Color4, Color5 As Color
    ''' <summary>
    ''' Color6 to Color8 back the three-stop image margin gradient.
    ''' </summary>
    Dim Color6, Color7, Color8 As Color

    WriteOnly Property tsGradientBeginColor As Color
        Set(value As Color)
            Color1 = value
        End Set
    End Property

    WriteOnly Property tsGradientMiddleColor As Color
        Set(value As Color)
            Color2 = value
        End Set
    End Property

    WriteOnly Property tsGradientEndColor As Color
        Set(value As Color)
            Color3 = value
        End Set
    End Property

    ''' <summary>
    ''' Overrides read the fields directly, so a later setter call shows up the next time the color
    ''' table is read.
    ''' </summary>
    Overrides ReadOnly Property ToolStripGradientBegin As Color
        Get
            Return Color1
        End Get
    End Property

    Overrides ReadOnly Property ToolStripGradientMiddle As Color
        Get
            Return Color2
        End Get
    End Property

    Overrides ReadOnly Property ToolStripGradientEnd As Color
        Get
            Return Color3
        End Get
    End Property

    WriteOnly Property MenuStripGradientBeginColor As Color
        Set(value As Color)
            Color4 = value
        End Set
    End Property

    WriteOnly Property MenuStripGradientEndColor As Color
        Set(value As Color)
            Color5 = value
        End Set
    End Property

    Overrides ReadOnly Property MenuStripGradientBegin As Color
        Get
            Return Color4
        End Get
    End Property

    Overrides ReadOnly Property MenuStripGradientEnd As Color
        Get
            Return Color5
        End Get
    End Property

    WriteOnly Property ImagemarginGradientBeginColor As Color
        Set(value As Color)
            Color6 = value
        End Set
    End Property

    WriteOnly Property ImagemarginGradientMiddleColor As Color
        Set(value As Color)
            Color7 = value
        End Set
    End Property

    WriteOnly Property ImageMarginGradientEndColor As Color
        Set(value As Color)
            Color8 = value
        End Set
    End Property

    ''' <summary>
    ''' Public here matches the earlier overrides, whose default access as class properties is also
    ''' Public.
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginGradientBegin As Color
        Get
            Return Color6
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientMiddle As Color
        Get
            Return Color7
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientEnd As Color
        Get
            Return Color8
        End Get
    End Property


End Class
