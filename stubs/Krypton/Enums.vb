' Stands in for the enums of ComponentFactory.Krypton.Toolkit (Krypton Toolkit 4.x) that the
' designers, forms and settings use, with Krypton's values (members listed: the ones used, plus the
' whole of the small enums). PaletteModeManager converts from and to the display texts the settings
' store ("Office 2007 - Blue").
Imports System.ComponentModel
Imports System.Globalization

Namespace ComponentFactory.Krypton.Toolkit

    <TypeConverter(GetType(PaletteModeManagerConverter))>
    Public Enum PaletteModeManager
        ProfessionalSystem = 0
        ProfessionalOffice2003 = 1
        Office2007Blue = 2
        Office2007Silver = 3
        Office2007Black = 4
        Office2010Blue = 5
        Office2010Silver = 6
        Office2010Black = 7
        SparkleBlue = 8
        SparkleOrange = 9
        SparklePurple = 10
        Custom = 11
    End Enum

    ''' <summary>Converts a PaletteModeManager from and to its display text. Custom has no display
    ''' text and is written by name; names are read as well.</summary>
    Public Class PaletteModeManagerConverter
        Inherits TypeConverter

        ' The display text of each value, in value order (0 to 10).
        Private Shared ReadOnly Texts As String() = {
            "Professional - System", "Professional - Office 2003",
            "Office 2007 - Blue", "Office 2007 - Silver", "Office 2007 - Black",
            "Office 2010 - Blue", "Office 2010 - Silver", "Office 2010 - Black",
            "Sparkle - Blue", "Sparkle - Orange", "Sparkle - Purple"}

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
            Return destinationType Is GetType(String) OrElse MyBase.CanConvertTo(context, destinationType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is String Then
                Dim text As String = CStr(value).Trim()
                Dim index As Integer = Array.IndexOf(Texts, text)
                If index >= 0 Then Return CType(index, PaletteModeManager)
                Return [Enum].Parse(GetType(PaletteModeManager), text)
            End If
            Return MyBase.ConvertFrom(context, culture, value)
        End Function

        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
            If destinationType Is GetType(String) AndAlso TypeOf value Is PaletteModeManager Then
                Dim index As Integer = CInt(value)
                If index >= 0 AndAlso index < Texts.Length Then Return Texts(index)
                Return value.ToString()
            End If
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class

    Public Enum PaletteMode
        [Global] = 0
        ProfessionalSystem = 1
        ProfessionalOffice2003 = 2
        Office2007Blue = 3
        Office2007Silver = 4
        Office2007Black = 5
        Office2010Blue = 6
        Office2010Silver = 7
        Office2010Black = 8
        SparkleBlue = 9
        SparkleOrange = 10
        SparklePurple = 11
        Custom = 12
    End Enum

    Public Enum InheritBool
        Inherit = 0
        [True] = 1
        [False] = 2
    End Enum

    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
        All = 15
        Inherit = 16
    End Enum

    ''' <summary>Only the member used (as CType(56, PaletteBackStyle)).</summary>
    Public Enum PaletteBackStyle
        HeaderCustom2 = 56
    End Enum

    Public Enum PaletteRelativeAlign
        Inherit = -1
        Near = 0
        Center = 1
        Far = 2
    End Enum

    Public Enum VisualOrientation
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
    End Enum

    Public Enum PaletteColorStyle
        Inherit = 0
        Dashed = 1
        Solid = 2
        Switch25 = 9
    End Enum

    Public Enum HeaderStyle
        Primary = 0
        Secondary = 1
        DockInactive = 2
        DockActive = 3
        Form = 4
        Calendar = 5
        Custom1 = 6
        Custom2 = 7
    End Enum

End Namespace
