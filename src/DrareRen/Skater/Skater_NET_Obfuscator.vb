' Declares an attribute that can be applied to an assembly or a class.
Namespace DrareRen.Skater
<AttributeUsage(AttributeTargets.Assembly Or AttributeTargets.Class)> _
       Public Class Skater_NET_Obfuscator
    Inherits Attribute
    ''' <summary>
    ''' Being a public field, it can be set by name where the attribute is applied.
    ''' </summary>
    Public _Version As String
End Class
End Namespace
