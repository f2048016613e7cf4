' Stand-in for DevExpress.LookAndFeel, DevExpress.Skins and the maker's skin assemblies
' (DevExpress.UserSkins.braneTraSkins, iRelySkins): skin names are kept; nothing is painted with them.
' A skin element offers a small plain image and colours so that code reading them gets ordinary values.

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Private Shared ReadOnly _default As New UserLookAndFeel(Nothing)
        Public Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return _default
            End Get
        End Property
        Public ReadOnly Property Owner As Object
        Public Sub New(owner As Object)
            Me.Owner = owner
        End Sub
        Public Property SkinName As String = "Caramel"
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean
        Public Event StyleChanged As EventHandler
        ''' <summary>The settings in force: the default ones while UseDefaultLookAndFeel is set.</summary>
        Public ReadOnly Property ActiveLookAndFeel As UserLookAndFeel
            Get
                Return If(UseDefaultLookAndFeel AndAlso Me IsNot _default, _default, Me)
            End Get
        End Property
        Public ReadOnly Property ActiveSkinName As String
            Get
                Return ActiveLookAndFeel.SkinName
            End Get
        End Property
        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
            Style = LookAndFeelStyle.Skin
            RaiseEvent StyleChanged(Me, EventArgs.Empty)
        End Sub
        Public Sub SetDefaultStyle()
            UseDefaultLookAndFeel = True
        End Sub
    End Class

    Public NotInheritable Class LookAndFeelHelper
        ''' <summary>
        ''' Empty here, so no look-and-feel change is broadcast, unlike DevExpress.
        ''' </summary>
        Public Shared Sub ForceDefaultLookAndFeelChanged()
        End Sub
    End Class

    Public Class DefaultLookAndFeel
        Inherits System.ComponentModel.Component
        Public ReadOnly Property LookAndFeel As UserLookAndFeel = UserLookAndFeel.Default
        Public Sub New()
        End Sub
        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.Skins

    Public Class SkinManager
        Public Shared ReadOnly Property [Default] As New SkinManager
        Public ReadOnly Property Assemblies As New List(Of Reflection.Assembly)
        Public Sub RegisterAssembly(assembly As Reflection.Assembly)
            If Not Assemblies.Contains(assembly) Then Assemblies.Add(assembly)
        End Sub
        ''' <summary>
        ''' Does nothing here, unlike DevExpress, where it turns on skinned title bars and borders
        ''' for forms created afterwards.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
        Public Shared Sub EnableMdiFormSkins()
        End Sub
    End Class

    Public Class SkinImage
        ''' <summary>A small plain image in the element's colour.</summary>
        Public ReadOnly Property Image As Image
        Public Sub New(color As Color)
            Dim b As New Bitmap(8, 8)
            Using g = Graphics.FromImage(b)
                g.Clear(color)
            End Using
            Image = b
        End Sub
    End Class

    Public Class SkinColor
        Public Property ForeColor As Color = SystemColors.ControlText
        Public Property BackColor As Color = SystemColors.Control
    End Class

    Public Class SkinElement
        Public ReadOnly Property Name As String
        Public ReadOnly Property Color As New SkinColor
        Public ReadOnly Property Image As New SkinImage(SystemColors.ActiveBorder)
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Skin
        Private ReadOnly elements As New Dictionary(Of String, SkinElement)
        Default Public ReadOnly Property Item(name As String) As SkinElement
            Get
                If Not elements.ContainsKey(name) Then elements(name) = New SkinElement(name)
                Return elements(name)
            End Get
        End Property
    End Class

    Public Class CommonSkins
        Private Shared ReadOnly skin As New Skin
        ''' <summary>
        ''' The provider is ignored, so every caller shares one skin, whereas DevExpress returns the
        ''' skin that matches the provider's active skin name.
        ''' </summary>
        Public Shared Function GetSkin(provider As Object) As Skin
            Return skin
        End Function
    End Class

    Public Class FormSkins
        Public Const SkinFormFrameLeft As String = "FormFrameLeft"
        Public Const SkinFormCaption As String = "FormCaption"
        Private Shared ReadOnly skin As New Skin
        Public Shared Function GetSkin(provider As Object) As Skin
            Return skin
        End Function
    End Class

    Public Class GridSkins
        Public Const SkinViewCaption As String = "ViewCaption"
        Public Const SkinHeader As String = "Header"
        Private Shared ReadOnly skin As New Skin
        Public Shared Function GetSkin(provider As Object) As Skin
            Return skin
        End Function
    End Class

End Namespace

Namespace DevExpress.UserSkins

    ''' <summary>The maker's skin assembly (only the assembly is registered).</summary>
    Public Class braneTraSkins
        ''' <summary>
        ''' Empty here; in DevExpress this call registers the assembly's skins so that their names
        ''' can be applied.
        ''' </summary>
        Public Shared Sub Register()
        End Sub
    End Class

    ''' <summary>The maker's second skin assembly (only the assembly is registered).</summary>
    Public Class iRelySkins
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
