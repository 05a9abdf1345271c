' Stand-in for the outside library Infragistics.Win (namespace Infragistics.Win.UltraWinEditors),
' written for Song List Generator: UltraFontNameEditor with only the members the program's forms use.

Namespace Infragistics.Win.UltraWinEditors

    ''' <summary>A combo box listing the installed font families; Text is the chosen font name.</summary>
    Public Class UltraFontNameEditor
        Inherits ComboBox
        Implements ISupportInitialize

        Private _dropDownStyle As Infragistics.Win.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown

        Public Sub New()
            MyBase.DropDownStyle = ComboBoxStyle.DropDown
            Sorted = True
            For Each family As FontFamily In FontFamily.Families
                Items.Add(family.Name)
            Next
        End Sub

        ''' <summary>DropDownList allows only listed names; DropDown also takes typed text.</summary>
        Public Shadows Property DropDownStyle As Infragistics.Win.DropDownStyle
            Get
                Return _dropDownStyle
            End Get
            Set(value As Infragistics.Win.DropDownStyle)
                _dropDownStyle = value
                MyBase.DropDownStyle = If(value = Infragistics.Win.DropDownStyle.DropDownList,
                                          ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ''' <summary>Stored only: the box keeps the system look.</summary>
        Public Property DisplayStyle As EmbeddableElementDisplayStyle

        ''' <summary>The list is not redrawn while the designer code sets the editor up.</summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

End Namespace
