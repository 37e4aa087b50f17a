' Stand-in for the Infragistics Windows Forms controls, which no registry here serves: the types of
' Infragistics.Win, UltraWinCalcManager and ExcelExport that ViewMain uses, as plain values.
Namespace Infragistics.Win

    Public Class Appearance
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderColor As Color
        Public Property ForeColor As Color
        Public Property ImageHAlign As HAlign
        Public Property ImageVAlign As VAlign
        Public Property TextHAlignAsString As String
        Public Property TextTrimming As TextTrimming
    End Class

    ''' <summary>
    ''' With no Default member, a field of this type starts as True (value 0) here, while
    ''' Infragistics' DefaultableBoolean has Default as its zero value.
    ''' </summary>
    Public Enum DefaultableBoolean
        [True]
        [False]
    End Enum

    Public Enum GradientAlignment
        Element
    End Enum

    Public Enum GradientStyle
        Vertical
        Horizontal
    End Enum

    Public Enum HAlign
        Center
    End Enum

    Public Enum HeaderStyle
        [Default]
    End Enum

    Public Enum TextRenderingMode
        [Default]
    End Enum

    Public Enum TextTrimming
        [Default]
    End Enum

    Public Enum UIElementBorderStyle
        Solid
    End Enum

    Public Enum VAlign
        Middle
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinCalcManager

    Public Class UltraCalcManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Property CalcFrequency As CalcFrequency
        Public Property ContainingControl As ContainerControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Enum CalcFrequency
        [Default]
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter
    End Class

End Namespace
