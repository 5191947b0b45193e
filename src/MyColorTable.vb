''' <summary>
''' Supplies two fixed colors to the professional menu renderer: Color11 (Dark_30) for borders,
''' separators, the drop-down background and the image margin, and Color22
''' (Dark_48_Button_Back_Enabled) for selected and pressed items. Each gradient's begin and end
''' return the same color, so those areas come out flat. Both colors are read once when the table is
''' constructed, so later changes to the source colors do not reach an existing table.
''' </summary>
Public Class MyColorTable
    Inherits ProfessionalColorTable

    ''' <summary>
    ''' Not set anywhere in this class, so it stays False and the Debug.WriteLine calls stay silent.
    ''' </summary>
    Private Debug_Message As Boolean


    ''' <summary>
    ''' Declared without a type, so they hold Object; Color1 and Color2 convert them back to Color.
    ''' </summary>
    Private Color11 = Dark_30
    Private Color22 = Dark_48_Button_Back_Enabled

    Private Function Color1() As Color
        Return Color11
    End Function

    Private Function Color2() As Color
        Return Color22
    End Function



    Public Overrides ReadOnly Property MenuBorder As Color
        Get
            If Debug_Message Then Debug.WriteLine("MenuBorder")
            Return Color1()
        End Get
    End Property

    ''' <summary>
    ''' Begin, end and the plain selected color all return Color2, giving one flat highlight.
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemSelectedGradientBegin As Color
        Get
            If Debug_Message Then Debug.WriteLine("MenuItemSelectedGradientBegin")
            Return Color2()
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemSelectedGradientEnd As Color
        Get
            If Debug_Message Then Debug.WriteLine("MenuItemSelectedGradientEnd")
            Return Color2()
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemSelected As Color
        Get
            If Debug_Message Then Debug.WriteLine("MenuItemSelected")
            Return Color2()
        End Get
    End Property

    ''' <summary>
    ''' Selected items get a border in the drop-down background color, so no visible frame appears.
    ''' </summary>
    Public Overrides ReadOnly Property MenuItemBorder As Color
        Get
            If Debug_Message Then Debug.WriteLine("MenuItemBorder")
            Return Color1()
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientBegin As Color
        Get
            If Debug_Message Then Debug.WriteLine("MenuItemPressedGradientBegin")
            Return Color2()
        End Get
    End Property

    Public Overrides ReadOnly Property MenuItemPressedGradientEnd As Color
        Get
            If Debug_Message Then Debug.WriteLine("MenuItemPressedGradientEnd")
            Return Color2()
        End Get
    End Property

    Public Overrides ReadOnly Property SeparatorDark As Color
        Get
            If Debug_Message Then Debug.WriteLine("SeparatorDark")
            Return Color1()
        End Get
    End Property

    ''' <summary>
    ''' Same color as MenuBorder, so a drop-down's border blends into its background.
    ''' </summary>
    Public Overrides ReadOnly Property ToolStripDropDownBackground As Color
        Get
            If Debug_Message Then Debug.WriteLine("ToolStripDropDownBackground")
            Return Color1()
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientBegin As Color
        Get
            If Debug_Message Then Debug.WriteLine("ImageMarginGradientBegin")
            Return Color1()
        End Get
    End Property
    Public Overrides ReadOnly Property ImageMarginGradientEnd As Color
        Get
            If Debug_Message Then Debug.WriteLine("ImageMarginGradientEnd")
            Return Color1()
        End Get
    End Property

    Public Overrides ReadOnly Property ImageMarginGradientMiddle As Color
        Get
            If Debug_Message Then Debug.WriteLine("ImageMarginGradientMiddle")
            Return Color1()
        End Get
    End Property

End Class
