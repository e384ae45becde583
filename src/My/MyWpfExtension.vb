#If _MyType <> "Empty" Then

Namespace My
    ''' <summary>
    ''' HideModuleName lets members be used as My.Member without naming this module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Module MyWpfExtension
    End Module
End Namespace

#End If
