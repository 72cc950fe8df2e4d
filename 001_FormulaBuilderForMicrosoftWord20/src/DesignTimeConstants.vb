''' <summary>
''' Constants shared between attributes and designers.
''' </summary>
''' <remarks>
''' It is important to keep this class in one file so it can be linked shared
''' in Visual Basic projects.
''' </remarks>
Module DesignTimeConstants

    ''' <summary>
    ''' The strongly typed name of the ribbon component type's serializer
    ''' </summary>
    ''' <remarks>Use implicit assembly.  Other version numbers are brittle to targeting.</remarks>
    Public Const RibbonTypeSerializer As String = "Microsoft.VisualStudio.Tools.Office.Ribbon.Serialization.RibbonTypeCodeDomSerializer, Microsoft.VisualStudio.Tools.Office.Designer, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"

    ''' <summary>
    ''' Named by partial assembly name with no version or key, unlike the two ribbon entries, in
    ''' keeping with the remark that version numbers are brittle to targeting. The framework's own
    ''' System.Design then resolves.
    ''' </summary>
    Public Const RibbonBaseTypeSerializer As String = "System.ComponentModel.Design.Serialization.TypeCodeDomSerializer, System.Design"
    ''' <summary>
    ''' The strongly typed name of the ribbon component type's designer
    ''' </summary>
    ''' <remarks>This should only be used to detect whether a ribbon designer is associated with a class.</remarks>
    Public Const RibbonDesigner As String = "Microsoft.VisualStudio.Tools.Office.Ribbon.Design.RibbonDesigner, Microsoft.VisualStudio.Tools.Office.Designer, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"

End Module
