Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports Gizmox.WebGUI.Forms

Namespace MilaLia.Core.Web.Style

    ''' <summary>A styler of one kind of control.</summary>
    Public Interface IStyle
        Sub Apply(c As Control)
        Sub ForceApply(c As Control)
    End Interface

    ''' <summary>
    ''' Styles controls of type T: first ApplyDefaultStyles, then the styler's own (usually private)
    ''' method named by the control's CustomTemplate, if it has one taking the control. A control
    ''' whose CustomTemplate is "already_styled" is left alone. Apply styles a control once;
    ''' ForceApply styles it again.
    ''' </summary>
    Public MustInherit Class BaseStyle(Of T As Control)

        Private ReadOnly _styled As New ConditionalWeakTable(Of Object, Object)

        Protected MustOverride Sub ApplyDefaultStyles(c As T)

        Public Sub Apply(c As Control)
            Dim done As Object = Nothing
            If _styled.TryGetValue(c, done) Then Return
            ForceApply(c)
        End Sub

        Public Sub ForceApply(c As Control)
            If Not TypeOf c Is T Then Return
            Dim template As String = Styler.TemplateOf(c)
            If template = Styler.AlreadyStyled Then Return
            ApplyDefaultStyles(DirectCast(c, T))
            _styled.GetValue(c, Function(k) True)
            If String.IsNullOrEmpty(template) Then Return
            Dim m As MethodInfo = FindStyle(template, c.GetType())
            If m IsNot Nothing Then m.Invoke(Me, New Object() {c})
        End Sub

        Private Function FindStyle(name As String, controlType As Type) As MethodInfo
            Dim t As Type = Me.GetType()
            While t IsNot Nothing
                For Each m In t.GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
                    If m.Name = name AndAlso Not m.IsGenericMethodDefinition Then
                        Dim ps = m.GetParameters()
                        If ps.Length = 1 AndAlso ps(0).ParameterType.IsAssignableFrom(controlType) Then Return m
                    End If
                Next
                t = t.BaseType
            End While
            Return Nothing
        End Function

    End Class

    ''' <summary>
    ''' Styles a control and all the controls it contains, each with the registered styler of its
    ''' type (or of its nearest base type). Stylers register by the AutoStyleRegister attribute:
    ''' classes of the loaded assemblies that carry it, implement IStyle and derive from BaseStyle.
    ''' </summary>
    Public NotInheritable Class Styler

        Friend Const AlreadyStyled As String = "already_styled"

        Private Shared ReadOnly _lock As New Object
        Private Shared _stylers As Dictionary(Of Type, IStyle)
        Private Shared _assemblyCount As Integer

        Private Sub New()
        End Sub

        Public Shared Sub ForceApply(c As Control)
            If c Is Nothing Then Return
            Dim stylers = Registered()
            Walk(c, stylers)
        End Sub

        Private Shared Sub Walk(c As Control, stylers As Dictionary(Of Type, IStyle))
            Dim t As Type = c.GetType()
            While t IsNot Nothing
                Dim s As IStyle = Nothing
                If stylers.TryGetValue(t, s) Then
                    s.ForceApply(c)
                    Exit While
                End If
                t = t.BaseType
            End While
            For Each child As Control In c.Controls.ToList()
                Walk(child, stylers)
            Next
        End Sub

        ''' <summary>The control's CustomTemplate (each Gizmox control type declares its own).</summary>
        Friend Shared Function TemplateOf(c As Control) As String
            Dim p As PropertyInfo = c.GetType().GetProperty("CustomTemplate", GetType(String))
            Return If(p Is Nothing, Nothing, CStr(p.GetValue(c, Nothing)))
        End Function

        Private Shared Function Registered() As Dictionary(Of Type, IStyle)
            Dim assemblies = AppDomain.CurrentDomain.GetAssemblies()
            SyncLock _lock
                If _stylers IsNot Nothing AndAlso _assemblyCount = assemblies.Length Then Return _stylers
                Dim found As New Dictionary(Of Type, IStyle)
                For Each a In assemblies
                    For Each t In TypesOf(a)
                        If t Is Nothing OrElse t.IsAbstract OrElse Not GetType(IStyle).IsAssignableFrom(t) Then Continue For
                        If Not t.IsDefined(GetType(StyleCore.AutoStyleRegisterAttribute), False) Then Continue For
                        Dim styled As Type = StyledType(t)
                        If styled Is Nothing OrElse t.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
                        found(styled) = CType(Activator.CreateInstance(t), IStyle)
                    Next
                Next
                _stylers = found
                _assemblyCount = assemblies.Length
                Return found
            End SyncLock
        End Function

        Private Shared Function TypesOf(a As Assembly) As Type()
            Try
                Return a.GetTypes()
            Catch ex As ReflectionTypeLoadException
                Return ex.Types
            End Try
        End Function

        ''' <summary>The T of the BaseStyle(Of T) the styler derives from.</summary>
        Private Shared Function StyledType(t As Type) As Type
            While t IsNot Nothing
                If t.IsGenericType AndAlso t.GetGenericTypeDefinition() Is GetType(BaseStyle(Of )) Then Return t.GetGenericArguments()(0)
                t = t.BaseType
            End While
            Return Nothing
        End Function

    End Class

End Namespace

Namespace MilaLia.Core.Web.Style.StyleCore

    ''' <summary>Registers a styler (an IStyle deriving from BaseStyle) for Styler.ForceApply.</summary>
    <AttributeUsage(AttributeTargets.Class, Inherited:=False)>
    Public NotInheritable Class AutoStyleRegisterAttribute
        Inherits Attribute
    End Class

End Namespace
