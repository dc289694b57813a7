' Stand-in for Telerik's RadControls (Telerik.Web.UI), which no registry serves: only the types and
' members that the Request a Quote page calls. The combo box renders a plain select to pick from.
Namespace Telerik.Web.UI

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxPanel
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub
    End Class

    Public Class RadDataBoundControl
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        ''' <summary>
        ''' Telerik's RadComboBox applies the named skin's styles, but this stub only stores Skin
        ''' and never uses it when rendering.
        ''' </summary>
        Public Property Skin As String
    End Class

    Public Class ControlItemContainer
        Inherits RadDataBoundControl

        Public Property CausesValidation As Boolean
    End Class

    Public Class RadComboBoxItem
        Inherits Control

        Public Property Text As String
        Public Property Value As String
    End Class

    Public Class RadComboBoxItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of RadComboBoxItem)
    End Class

    Public Class RadComboBoxSelectedIndexChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class RadComboBox
        Inherits ControlItemContainer
        Implements IPostBackDataHandler

        Public Event SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs)

        Public ReadOnly Property Items As New RadComboBoxItemCollection()
        Public Property AutoPostBack As Boolean

        ' The chosen item's index, kept in view state across postbacks.
        Private Property SelectedIndex As Integer
            Get
                Return If(ViewState("SelectedIndex"), 0)
            End Get
            Set(value As Integer)
                ViewState("SelectedIndex") = value
            End Set
        End Property

        Public ReadOnly Property SelectedValue As String
            Get
                Return Items(SelectedIndex).Value
            End Get
        End Property

        Public Function LoadPostData(postDataKey As String, postCollection As Specialized.NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
            Dim posted As Integer
            If Not Integer.TryParse(postCollection(postDataKey), posted) OrElse posted < 0 OrElse posted >= Items.Count OrElse posted = SelectedIndex Then Return False
            SelectedIndex = posted
            Return True
        End Function

        Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
            RaiseEvent SelectedIndexChanged(Me, New RadComboBoxSelectedIndexChangedEventArgs())
        End Sub

        ' The input.rcbInput holds the chosen item's text; the select beside it picks an item.
        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            ' Unlike Telerik, whose rcbInput is a visible text box, this stub hides that input and
            ' shows a plain select, so the text can only change by picking an option.
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "hidden")
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rcbInput")
            writer.AddAttribute(HtmlTextWriterAttribute.Value, Items(SelectedIndex).Text)
            writer.RenderBeginTag(HtmlTextWriterTag.Input)
            writer.RenderEndTag()
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            Dim onChange As String = "this.previousSibling.value=this.options[this.selectedIndex].text;"
            If AutoPostBack Then onChange &= Page.ClientScript.GetPostBackEventReference(Me, "")
            writer.AddAttribute(HtmlTextWriterAttribute.Onchange, onChange)
            writer.RenderBeginTag(HtmlTextWriterTag.Select)
            For index As Integer = 0 To Items.Count - 1
                writer.WriteBeginTag("option")
                writer.WriteAttribute("value", index.ToString())
                If index = SelectedIndex Then writer.WriteAttribute("selected", "selected")
                writer.Write(HtmlTextWriter.TagRightChar)
                writer.WriteEncodedText(Items(index).Text)
                writer.WriteEndTag("option")
            Next
            writer.RenderEndTag()
        End Sub
    End Class

End Namespace
