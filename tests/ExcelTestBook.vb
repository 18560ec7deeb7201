' Test helper: writes a workbook that the Excel stand-in (stubs/Excel.vb, read by ExcelDataReader)
' opens, e.g. calcul.xls with the sheets Noeuds, Barres, Chargements, Combinaisons. Whatever the
' file's name, the content is a minimal .xlsx package: ExcelDataReader tells the format by content.
Imports System.IO.Compression
Imports System.Linq
Imports System.Security

Friend Module ExcelTestBook
    ' Sheets in the dictionary's order; cellules(0, 0) is A1; a cell is a number, a String or Nothing.
    Friend Sub Ecrire_classeur(chemin As String, feuilles As Dictionary(Of String, Object(,)))
        Dim noms = feuilles.Keys.ToList(), lettres = Function(k As Integer) If(k >= 26, ChrW(64 + k \ 26), "") & ChrW(65 + k Mod 26)
        Using zip As New ZipArchive(IO.File.Create(chemin), ZipArchiveMode.Create)
            Dim ecrire = Sub(nom As String, xml As String)
                             Using flux As New IO.StreamWriter(zip.CreateEntry(nom).Open())
                                 flux.Write(xml)
                             End Using
                         End Sub
            Dim ns = "xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"""
            ecrire("xl/workbook.xml", $"<workbook {ns}><sheets>" & String.Concat(noms.Select(Function(n, i) $"<sheet name=""{SecurityElement.Escape(n)}"" sheetId=""{i + 1}"" r:id=""f{i}""/>")) & "</sheets></workbook>")
            ecrire("xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">" & String.Concat(noms.Select(Function(n, i) _
                $"<Relationship Id=""f{i}"" Target=""worksheets/f{i}.xml"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet""/>")) & "</Relationships>")
            For i = 0 To noms.Count - 1
                Dim c = feuilles(noms(i)), xml As New Text.StringBuilder($"<worksheet {ns}><sheetData>")
                For l = 0 To c.GetLength(0) - 1
                    xml.Append($"<row r=""{l + 1}"">")
                    For k = 0 To c.GetLength(1) - 1
                        If TypeOf c(l, k) Is String Then xml.Append($"<c r=""{lettres(k)}{l + 1}"" t=""inlineStr""><is><t>{SecurityElement.Escape(c(l, k))}</t></is></c>")
                        If c(l, k) IsNot Nothing AndAlso Not TypeOf c(l, k) Is String Then xml.Append($"<c r=""{lettres(k)}{l + 1}""><v>{CDbl(c(l, k)).ToString("R", Globalization.CultureInfo.InvariantCulture)}</v></c>")
                    Next
                    xml.Append("</row>")
                Next
                ecrire($"xl/worksheets/f{i}.xml", xml.Append("</sheetData></worksheet>").ToString())
            Next
        End Using
    End Sub
End Module
