' Supplies a design-time drop-down editor and a swatch painter for HatchStyle property values.
' EditValue gets the Windows Forms editor service and takes two colors either from the
' GradientProgressBar being edited or from the bar that an OptionsHolder's GetIcon returns. It
' shows a HatchStyleListBox in those colors and parses the chosen text back into a HatchStyle.
' GetPaintValueSupported stores its context in _context. PaintValue falls back to that stored
' context when its own event has no context, so the fallback needs GetPaintValueSupported to have
' run first with an OptionsHolder context.
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel.Design.ObjectSelectorEditor


Friend NotInheritable Class HatchStyleEditor
    Inherits System.Drawing.Design.UITypeEditor
    ''' <summary>
    ''' Read by PaintValue only when the paint event carries no context; it then must hold an
    ''' OptionsHolder instance.
    ''' </summary>
    Private _context As System.ComponentModel.ITypeDescriptorContext


    Public Overrides Function GetEditStyle( _
        ByVal context As System.ComponentModel.ITypeDescriptorContext _
        ) As System.Drawing.Design.UITypeEditorEditStyle


        Return System.Drawing.Design.UITypeEditorEditStyle.DropDown
    End Function


    Public Overrides Function EditValue( _
      ByVal context As System.ComponentModel.ITypeDescriptorContext, _
      ByVal provider As System.IServiceProvider, _
      ByVal value As Object) As Object


        Dim edSvc As System.Windows.Forms.Design.IWindowsFormsEditorService = CType( _
            provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)) _
            , IWindowsFormsEditorService)

        ' Without the editor service no drop-down can be shown, so the base editor handles the
        ' value instead.
        If edSvc Is Nothing Then
            Return MyBase.EditValue(context, provider, value)
        End If


        Dim p As New GradientProgressBar

        ' This matches the exact type only, so any other instance, including a subclass of
        ' GradientProgressBar, goes through the OptionsHolder cast.
        If context.Instance.GetType Is GetType(GradientProgressBar) Then
            p = CType(context.Instance, GradientProgressBar)
        Else
            p = (CType(context.Instance, OptionsHolder)).GetIcon()

        End If

        Dim style As HatchStyle = CType(value, HatchStyle)

        ' ColorEnd is the foreground and ColorStart the background, the same order PaintValue
        ' gives its HatchBrush, so the list and the swatch match.
        Using listBox As New HatchStyleListBox(style.ToString, p.ColorEnd, p.ColorStart, edSvc)
            edSvc.DropDownControl(listBox)

            ' DropDownControl blocks until the drop-down closes. The list's Text is then parsed
            ' without regard to case, so it must name a HatchStyle member or Enum.Parse throws.
            Return CType([Enum].Parse(GetType(HatchStyle), listBox.Text, True), HatchStyle)
        End Using

    End Function

    Public Overrides ReadOnly Property IsDropDownResizable() As Boolean
        Get
            Return MyBase.IsDropDownResizable
        End Get
    End Property


    Public Overrides Function GetPaintValueSupported( _
        ByVal context As ITypeDescriptorContext) As Boolean
        _context = context
        Return True
    End Function 'GetPaintValueSupported

    Public Overrides Sub PaintValue(ByVal e As PaintValueEventArgs)
        Dim fillStatus As HatchStyle

        fillStatus = CType(e.Value, HatchStyle)
        Dim p As New GradientProgressBar
        If (e.Context Is Nothing) Then
            p = CType(_context.Instance, OptionsHolder).GetIcon()
        Else

            If e.Context.Instance.GetType Is GetType(GradientProgressBar) Then
                p = CType(e.Context.Instance, GradientProgressBar)
            Else
                p = CType(e.Context.Instance, OptionsHolder).GetIcon()
            End If
        End If


        ' The brush is disposed right after filling e.Bounds, the small preview rectangle the
        ' property grid asks for.
        Using brush As Brush = New HatchBrush(fillStatus, p.ColorEnd, p.ColorStart)
            e.Graphics.FillRectangle(brush, e.Bounds)
        End Using

    End Sub

End Class
