' Stands in for the FarPoint Spread grid: the Model namespace (policies, reference style, saving a grid as XML) and CalcEngine errors.
Imports System.Xml

Namespace FarPoint.Win.Spread.Model

    Public Enum ReferenceStyle
        A1 = 0
        R1C1
    End Enum

    Public Enum SelectionPolicy
        [Single] = 0
        Range
        MultiRange
    End Enum

    Public Enum SelectionUnit
        Cell = 0
        Row
        Column
    End Enum

    Public Enum MergePolicy
        None = 0
        Always
        Restricted
    End Enum

    ''' Writes the sheets of a grid to an XML file and reads them back.
    Public Class SpreadSerializer
        Public Shared Function SaveXml(ByVal spread As FpSpread, ByVal fileName As String) As Boolean
            Return SaveXml(spread, fileName, False)
        End Function

        ' dataOnly: cell values alone, without column sizes and labels.
        Public Shared Function SaveXml(ByVal spread As FpSpread, ByVal fileName As String, ByVal dataOnly As Boolean) As Boolean
            ' Formulas, styles and spans are not written by this stub even when dataOnly is False,
            ' while Spread's SaveXml also saves formatting in that case.
            Dim doc As New XmlDocument
            Dim root = doc.AppendChild(doc.CreateElement("Spread"))
            For Each sv As SheetView In spread.Sheets
                Dim xs = DirectCast(root.AppendChild(doc.CreateElement("Sheet")), XmlElement)
                xs.SetAttribute("Name", sv.SheetName)
                xs.SetAttribute("Rows", CStr(sv.RowCount))
                xs.SetAttribute("Columns", CStr(sv.ColumnCount))
                For c = 0 To If(dataOnly, 0, sv.ColumnCount) - 1
                    Dim xc = DirectCast(xs.AppendChild(doc.CreateElement("Column")), XmlElement)
                    xc.SetAttribute("Index", CStr(c))
                    xc.SetAttribute("Width", CStr(sv.Columns(c).Width))
                    xc.SetAttribute("Visible", CStr(sv.Columns(c).Visible))
                    xc.SetAttribute("Label", sv.Columns(c).Label)
                Next
                For r = 0 To sv.RowCount - 1
                    For c = 0 To sv.ColumnCount - 1
                        Dim cd = sv.Data.GetCell(r, c, False)
                        If cd Is Nothing OrElse cd.Value Is Nothing OrElse TypeOf cd.Value Is DBNull Then Continue For
                        Dim xv = DirectCast(xs.AppendChild(doc.CreateElement("Cell")), XmlElement)
                        xv.SetAttribute("Row", CStr(r))
                        xv.SetAttribute("Column", CStr(c))
                        xv.SetAttribute("Type", Type.GetTypeCode(cd.Value.GetType()).ToString())
                        xv.InnerText = Convert.ToString(cd.Value, Globalization.CultureInfo.InvariantCulture)
                    Next
                Next
            Next
            doc.Save(fileName)
            Return True
        End Function

        Public Shared Function OpenXml(ByVal spread As FpSpread, ByVal fileName As String) As Boolean
            Dim doc As New XmlDocument
            doc.Load(fileName)
            spread.Sheets.Clear()
            For Each xs As XmlElement In doc.DocumentElement.SelectNodes("Sheet")
                Dim sv As New SheetView
                sv.SheetName = xs.GetAttribute("Name")
                sv.ColumnCount = CInt(xs.GetAttribute("Columns"))
                sv.RowCount = CInt(xs.GetAttribute("Rows"))
                For Each xc As XmlElement In xs.SelectNodes("Column")
                    Dim col = sv.Columns(CInt(xc.GetAttribute("Index")))
                    col.Width = Single.Parse(xc.GetAttribute("Width"))
                    col.Visible = CBool(xc.GetAttribute("Visible"))
                    col.Label = xc.GetAttribute("Label")
                Next
                For Each xv As XmlElement In xs.SelectNodes("Cell")
                    Dim code = DirectCast([Enum].Parse(GetType(TypeCode), xv.GetAttribute("Type")), TypeCode)
                    sv.Cells(CInt(xv.GetAttribute("Row")), CInt(xv.GetAttribute("Column"))).Value = Convert.ChangeType(xv.InnerText, code, Globalization.CultureInfo.InvariantCulture)
                Next
                spread.Sheets.Add(sv)
            Next
            Return True
        End Function
    End Class

End Namespace

Namespace FarPoint.CalcEngine
    ''' A formula error value a cell can hold.
    Public Class CalcError
        ''' <summary>
        ''' Only the #REF! error is defined in this stub, while Spread's CalcError also has other
        ''' error values such as #DIV/0! and #VALUE!.
        ''' </summary>
        Public Shared ReadOnly Reference As New CalcError("#REF!")
        Private ReadOnly _text As String
        Private Sub New(ByVal text As String)
            _text = text
        End Sub
        Public Overrides Function ToString() As String
            Return _text
        End Function
    End Class
End Namespace
