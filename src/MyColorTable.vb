''' <summary>
''' Dark palette for the professional tool strip renderer: selected menu items and their borders use
''' grey 65, while drop-downs and the image margin use a darker grey 43; all other colors stay the
''' base table's.
''' </summary>
Public Class MyColorTable
    Inherits ProfessionalColorTable
    Public Overrides ReadOnly Property MenuItemBorder() As Color
        Get
            Return Color.FromArgb(65, 65, 65)
        End Get
    End Property
    Public Overrides ReadOnly Property MenuItemSelected() As Color
        Get
            Return Color.FromArgb(65, 65, 65)
        End Get
    End Property
    Public Overrides ReadOnly Property ToolStripDropDownBackground() As Color
        Get
            Return Color.FromArgb(43, 43, 43)
        End Get
    End Property
    ''' <summary>
    ''' Begin, middle and end share one value, so the image margin draws as a flat band.
    ''' </summary>
    Public Overrides ReadOnly Property ImageMarginGradientBegin() As Color
        Get
            Return Color.FromArgb(43, 43, 43)
        End Get
    End Property
    Public Overrides ReadOnly Property ImageMarginGradientMiddle() As Color
        Get
            Return Color.FromArgb(43, 43, 43)
        End Get
    End Property
    Public Overrides ReadOnly Property ImageMarginGradientEnd() As Color
        Get
            Return Color.FromArgb(43, 43, 43)
        End Get
    End Property
End Class
