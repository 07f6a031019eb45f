' Stands in for FarPoint Spread, the grid of the analysis and time-lock windows, which no package
' registry serves. This file holds the cell types a column or a header cell is given: they decide
' how a value is shown as text. Only the members the program's forms set are here.

Imports System.Globalization

Namespace FarPoint.Win.Spread.CellType

    ''' <summary>
    ''' What the cell types share: a value is shown as its text, and an empty cell as nothing.
    ''' </summary>
    Public MustInherit Class CellTypeBase

        Friend Overridable Function Format(ByVal objValue As Object) As String
            If objValue Is Nothing Then Return ""
            Return Convert.ToString(objValue, CultureInfo.CurrentCulture)
        End Function

    End Class

    ''' <summary>
    ''' Shows a value as it is.
    ''' </summary>
    Public Class GeneralCellType
        Inherits CellTypeBase
    End Class

    ''' <summary>
    ''' Shows a value as text, in the direction the orientation gives.
    ''' </summary>
    Public Class TextCellType
        Inherits CellTypeBase

        Private troOrientation As FarPoint.Win.TextOrientation = FarPoint.Win.TextOrientation.Horizontal

        Public Property TextOrientation() As FarPoint.Win.TextOrientation
            Get
                Return troOrientation
            End Get
            Set(ByVal value As FarPoint.Win.TextOrientation)
                troOrientation = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Shows a number, or a text that reads as one, with a fixed count of decimal places and no
    ''' digit grouping. For example, 729567 with 4 places shows 729567.0000. Other text is shown
    ''' as it is.
    ''' </summary>
    Public Class NumberCellType
        Inherits CellTypeBase

        Private intDecimalPlaces As Integer = 2

        Public Property DecimalPlaces() As Integer
            Get
                Return intDecimalPlaces
            End Get
            Set(ByVal value As Integer)
                intDecimalPlaces = value
            End Set
        End Property

        Friend Overrides Function Format(ByVal objValue As Object) As String
            Dim dblNumber As Double
            If Not TryGetNumber(objValue, dblNumber) Then Return MyBase.Format(objValue)
            Return dblNumber.ToString("F" & Math.Max(0, intDecimalPlaces), CultureInfo.CurrentCulture)
        End Function

        ''' <summary>
        ''' True for a number, and for a text that parses as one in the current culture.
        ''' </summary>
        Friend Shared Function TryGetNumber(ByVal objValue As Object, ByRef dblNumber As Double) As Boolean
            If objValue Is Nothing Then Return False
            Select Case Type.GetTypeCode(objValue.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32, _
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    dblNumber = Convert.ToDouble(objValue, CultureInfo.CurrentCulture)
                    Return True
                Case TypeCode.String
                    Return Double.TryParse(CStr(objValue), NumberStyles.Float, CultureInfo.CurrentCulture, dblNumber)
            End Select
            Return False
        End Function

    End Class

End Namespace
