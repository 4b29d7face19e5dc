Imports Gizmox.WebGUI.Common.Resources
Imports MilaLia.Core.Extensions

''' <summary>
''' The images and icons the screens load by name; each file is embedded in this assembly under
''' Resources\Images or Resources\Icons, named by the value's Description.
''' </summary>
Friend Class MyResources

    Public Shared Function GetImage(ByVal imagem As MyResourcesImages) As AssemblyResourceHandle
        Return New AssemblyResourceHandle(GetType(MyResources), "Resources.Images." & imagem.GetDescription())
    End Function

    Public Shared Function GetIcon(ByVal icone As MyResourcesIcons) As AssemblyResourceHandle
        Return New AssemblyResourceHandle(GetType(MyResources), "Resources.Icons." & icone.GetDescription())
    End Function

End Class
