/*
 * Builds a land-plot perimeter description (memorial descritivo) from a polyline in the open
 * drawing. Every handler shares the VERTICES list, which is filled either by picking a polyline or
 * by reading DADOS.TXT, so one of those must run first; the other handlers refuse an empty list.
 * LADO gives each side's bearing and length, with the last vertex wrapping back to the first. From
 * these, the handlers write MEMORIAL.TXT with area and perimeter, print a table to the command
 * line, or save the vertices to DADOS.TXT beside the drawing.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;
using System.Windows.Forms;
using ZwSoft.ZwCAD.ApplicationServices;
using ZwSoft.ZwCAD.DatabaseServices;
using ZwSoft.ZwCAD.EditorInput;
using ZwSoft.ZwCAD.Geometry;
using Application = ZwSoft.ZwCAD.ApplicationServices.Application;

namespace MEMORIALLOTEURB
{
    public partial class FormMEMORIAL
    {
        // VÉRTICES P1...Pn NA ORDEM DA POLILINHA
        private List<Point2d> VERTICES = new List<Point2d>();

        public FormMEMORIAL()
        {
            InitializeComponent();
        }

        // AZIMUTE (DO NORTE, SENTIDO HORÁRIO) E DISTÂNCIA DO VÉRTICE I AO SEGUINTE
        private (string AZIMUTE, double DISTANCIA) LADO(int I)
        {
            // The modulo pairs the last vertex with P1, so the closing side is always included,
            // even for an open polyline; with 4 vertices, I=3 gives B = VERTICES[0].
            Point2d A = VERTICES[I], B = VERTICES[(I + 1) % VERTICES.Count];
            double DX = B.X - A.X, DY = B.Y - A.Y;
            // Swapping Atan2's arguments measures the angle from +Y (north) clockwise, in -π..π.
            // Multiplying by 648000/π converts it to whole arc-seconds, and adding 1296000 (360°)
            // before the modulo moves negatives into 0..1295999; DX=-1, DY=0 gives -324000, then
            // 972000, which is 270°.
            long SEG = ((long)Math.Round(Math.Atan2(DX, DY) * 648000 / Math.PI) + 1296000) % 1296000;
            // Splitting the already-rounded seconds means 60" never appears; 123456 gives
            // 34°17'36". A repeated vertex gives 0°00'00" and a distance of 0.
            return (string.Format("{0}°{1:00}'{2:00}\"", SEG / 3600, SEG / 60 % 60, SEG % 60), Math.Sqrt(DX * DX + DY * DY));
        }

        private void CMDSELECIONARPOLILINHA_Click(object sender, EventArgs e)
        {
            Document DOC = Application.DocumentManager.MdiActiveDocument;
            PromptEntityResult RES = DOC.Editor.GetEntity("\nSELECIONE A POLILINHA: ");
            if (RES.Status != PromptStatus.OK) return;
            using (Transaction TR = DOC.TransactionManager.StartTransaction())
            {
                Polyline PL = (Polyline)TR.GetObject(RES.ObjectId, OpenMode.ForRead);
                // The list is cleared only after a successful pick, so a cancelled prompt keeps
                // the previous vertices.
                VERTICES.Clear();
                // Only vertex points are copied, so arc segments are treated as straight chords.
                for (int I = 0; I < PL.NumberOfVertices; I++) VERTICES.Add(PL.GetPoint2dAt(I));
            }
        }

        private void CMDGERARMEMORIALDOCLSP_Click(object sender, EventArgs e)
        {
            if (VERTICES.Count == 0) { MessageBox.Show("SELECIONE A POLILINHA PRIMEIRO."); return; }
            // pt-BR uses a dot for thousands and a comma for decimals, so N3 turns 1234.5678 into
            // 1.234,568.
            CultureInfo PTBR = CultureInfo.CreateSpecificCulture("pt-BR");
            StringBuilder TEXTO = new StringBuilder().AppendLine("MEMORIAL DESCRITIVO").AppendLine();
            TEXTO.AppendFormat(PTBR, "INICIA-SE A DESCRIÇÃO DESTE PERÍMETRO NO VÉRTICE P1, DE COORDENADAS E {0:N3} E N {1:N3};", VERTICES[0].X, VERTICES[0].Y).AppendLine();
            double AREA = 0, PERIMETRO = 0;
            for (int I = 0; I < VERTICES.Count; I++)
            {
                int J = (I + 1) % VERTICES.Count;
                var L = LADO(I);
                // This is the shoelace sum, whose sign depends on the vertex order; the Abs below
                // makes the order irrelevant. For the square (0,0),(10,0),(10,10),(0,10), the
                // terms are 0+100+100+0 = 200, giving an area of 100.
                AREA += VERTICES[I].X * VERTICES[J].Y - VERTICES[J].X * VERTICES[I].Y;
                PERIMETRO += L.DISTANCIA;
                TEXTO.AppendFormat(PTBR, "DESTE, SEGUE COM AZIMUTE DE {0} E DISTÂNCIA DE {1:N2} M ATÉ O VÉRTICE P{2}", L.AZIMUTE, L.DISTANCIA, J + 1);
                // The last side ends the sentence back at P1 instead of repeating its coordinates.
                TEXTO.AppendLine(J == 0 ? ", PONTO INICIAL DA DESCRIÇÃO DESTE PERÍMETRO."
                    : string.Format(PTBR, ", DE COORDENADAS E {0:N3} E N {1:N3};", VERTICES[J].X, VERTICES[J].Y));
            }
            TEXTO.AppendLine().AppendFormat(PTBR, "ÁREA: {0:N2} M²", Math.Abs(AREA) / 2).AppendLine();
            TEXTO.AppendFormat(PTBR, "PERÍMETRO: {0:N2} M", PERIMETRO).AppendLine();
            // The file overwrites any MEMORIAL.TXT in the drawing's folder. Its bytes follow
            // Encoding.Default, which is the system ANSI code page on .NET Framework.
            File.WriteAllBytes(Path.Combine(Path.GetDirectoryName(Application.DocumentManager.MdiActiveDocument.Name), "MEMORIAL.TXT"), Encoding.Default.GetBytes(TEXTO.ToString()));
        }

        private void CMDQUADROANALITICO_Click(object sender, EventArgs e)
        {
            if (VERTICES.Count == 0) { MessageBox.Show("SELECIONE A POLILINHA PRIMEIRO."); return; }
            CultureInfo PTBR = CultureInfo.CreateSpecificCulture("pt-BR");
            Editor ED = Application.DocumentManager.MdiActiveDocument.Editor;
            ED.WriteMessage("\nQUADRO ANALÍTICO\nVÉRTICE              E              N       AZIMUTE   DISTÂNCIA");
            for (int I = 0; I < VERTICES.Count; I++)
            {
                var L = LADO(I);
                // Each row pairs a vertex's coordinates with the side leaving it, so the last row
                // describes the side back to P1.
                ED.WriteMessage(string.Format(PTBR, "\nP{0,-6}{1,15:N3}{2,15:N3}{3,14}{4,12:N2}", I + 1, VERTICES[I].X, VERTICES[I].Y, L.AZIMUTE, L.DISTANCIA));
            }
            ED.WriteMessage("\n");
        }

        private void CMDSALVARDADOS_Click(object sender, EventArgs e)
        {
            if (VERTICES.Count == 0) { MessageBox.Show("SELECIONE A POLILINHA PRIMEIRO."); return; }
            // The "R" format with the invariant culture writes one "X Y" line per vertex, with dot
            // decimals that reload to the same doubles.
            File.WriteAllLines(Path.Combine(Path.GetDirectoryName(Application.DocumentManager.MdiActiveDocument.Name), "DADOS.TXT"),
                VERTICES.ConvertAll(P => P.X.ToString("R", CultureInfo.InvariantCulture) + " " + P.Y.ToString("R", CultureInfo.InvariantCulture)));
        }

        private void CMDABRIRDADOS_Click(object sender, EventArgs e)
        {
            string ARQUIVO = Path.Combine(Path.GetDirectoryName(Application.DocumentManager.MdiActiveDocument.Name), "DADOS.TXT");
            if (!File.Exists(ARQUIVO)) { MessageBox.Show("ARQUIVO DADOS.TXT NÃO ENCONTRADO."); return; }
            // Parsing splits each line on single spaces, so a blank or malformed line throws, and
            // the vertices read before it stay in the list.
            VERTICES.Clear();
            foreach (string[] XY in Array.ConvertAll(File.ReadAllLines(ARQUIVO), LINHA => LINHA.Split(' ')))
                VERTICES.Add(new Point2d(double.Parse(XY[0], CultureInfo.InvariantCulture), double.Parse(XY[1], CultureInfo.InvariantCulture)));
        }
    }
}
