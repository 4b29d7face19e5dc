' Declares a form class that adds no members, inheriting all behaviour from FormBase.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports MilaLia.Core.Web

Public Class JExemplo
    Inherits FormBase
End Class
