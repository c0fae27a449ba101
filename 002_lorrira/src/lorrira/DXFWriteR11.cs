/*
 * Serializes a drawing database to a text DXF file in the R11 layout, marked by $ACADVER AC1009.
 * SaveDXF creates the DXFUtils helper, opens the file and stores the writer in m_writer. It then
 * calls the section writers in file order: header, a TABLES section with one viewport fitted to
 * the drawing bounds, BLOCKS for each symbol definition, ENTITIES for the main list, and EOF. All
 * private writers use m_writer and m_dxfUtils, so they only work while SaveDXF has set them. Each
 * entity gets its type name and shared properties from WriteEntityPropertiesR11, then DXFUtils
 * writes its points.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Globalization;
using System.Threading;

namespace lorrira
{
    public class DXFWriteR11
    {
        /// <summary>
        /// Switches the whole calling thread, not just this object, to the invariant culture, so
        /// that the later double.ToString calls write a period as the decimal separator, as DXF
        /// needs. The change stays on the thread after the save.
        /// </summary>
        public DXFWriteR11()
        {
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture;
            Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture;
        }

        /// <summary>
        /// Writes a header that holds only the version variable; AC1009 is the version string that
        /// marks an R11/R12 file.
        /// </summary>
        private void WriteHeader()
        {
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("SECTION");
            this.m_writer.WriteLine("2");
            this.m_writer.WriteLine("HEADER");
            this.m_writer.WriteLine("9");
            this.m_writer.WriteLine("$ACADVER");
            this.m_writer.WriteLine("1");
            this.m_writer.WriteLine("AC1009");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("ENDSEC");
        }

        /// <summary>
        /// Writes a TABLES section with one VPORT table holding the single *ACTIVE record, whose
        /// view is centred on the drawing bounds. The view height (40) is the bounds height and the
        /// aspect (41) is width over height. For bounds from (0,0) to (200,100) that gives centre
        /// 100,50, height 100 and aspect 2.
        /// </summary>
        private void WriteTables(ref DBase db)
        {
            BRect2D bounds = db.GetBounds();
            string x = bounds.Center().x.ToString();
            string y = bounds.Center().y.ToString();
            string dy = bounds.DeltaY().ToString();
            // A zero-height drawing, such as a single horizontal line, would divide by zero here,
            // so the aspect falls back to 1.0.
            string aspect = (bounds.DeltaY() != 0 ? bounds.DeltaX() / bounds.DeltaY() : 1.0).ToString();
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("SECTION");
            this.m_writer.WriteLine("2");
            this.m_writer.WriteLine("TABLES");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("TABLE");
            this.m_writer.WriteLine("  2");
            this.m_writer.WriteLine("VPORT");
            // Group 70 on the table gives its maximum entry count, here one record.
            this.m_writer.WriteLine(" 70");
            this.m_writer.WriteLine("    1");
            this.m_writer.WriteLine("  0");
            this.m_writer.WriteLine("VPORT");
            this.m_writer.WriteLine("  2");
            this.m_writer.WriteLine("*ACTIVE");
            this.m_writer.WriteLine(" 70");
            this.m_writer.WriteLine("    0");
            // Codes 10/20 and 11/21 are the viewport's lower-left and upper-right corners; (0,0)
            // and (1,1) span the whole screen.
            this.m_writer.WriteLine(" 10");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 20");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 11");
            this.m_writer.WriteLine("1");
            this.m_writer.WriteLine(" 21");
            this.m_writer.WriteLine("1");
            // 12/22 is the view centre taken from the bounds. The fixed values that follow set the
            // snap base, snap and grid spacing of 10, a view direction of (0,0,1) and a target at
            // the origin.
            this.m_writer.WriteLine(" 12");
            this.m_writer.WriteLine(x);
            this.m_writer.WriteLine(" 22");
            this.m_writer.WriteLine(y);
            this.m_writer.WriteLine(" 13");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 23");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 14");
            this.m_writer.WriteLine("10");
            this.m_writer.WriteLine(" 24");
            this.m_writer.WriteLine("10");
            this.m_writer.WriteLine(" 15");
            this.m_writer.WriteLine("10");
            this.m_writer.WriteLine(" 25");
            this.m_writer.WriteLine("10");
            this.m_writer.WriteLine(" 16");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 26");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 36");
            this.m_writer.WriteLine("1");
            this.m_writer.WriteLine(" 17");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 27");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 37");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 40");
            this.m_writer.WriteLine(dy);
            this.m_writer.WriteLine(" 41");
            this.m_writer.WriteLine(aspect);
            // Lens length 50, the clipping planes, snap rotation and twist are fixed. The 7x group
            // codes set view mode, circle zoom percent and the snap, grid and icon switches.
            this.m_writer.WriteLine(" 42");
            this.m_writer.WriteLine("50");
            this.m_writer.WriteLine(" 43");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 44");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 50");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 51");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine(" 71");
            this.m_writer.WriteLine("    0");
            this.m_writer.WriteLine(" 72");
            this.m_writer.WriteLine("  100");
            this.m_writer.WriteLine(" 73");
            this.m_writer.WriteLine("    1");
            this.m_writer.WriteLine(" 74");
            this.m_writer.WriteLine("    3");
            this.m_writer.WriteLine(" 75");
            this.m_writer.WriteLine("    0");
            this.m_writer.WriteLine(" 76");
            this.m_writer.WriteLine("    1");
            this.m_writer.WriteLine(" 77");
            this.m_writer.WriteLine("    0");
            this.m_writer.WriteLine(" 78");
            this.m_writer.WriteLine("    0");
            this.m_writer.WriteLine("  0");
            this.m_writer.WriteLine("ENDTAB");
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("ENDSEC");
        }

        /// <summary>
        /// Writes group code 0 and the entity type name as two lines through one WriteLine with an
        /// embedded CRLF, then the shared properties through DXFUtils. The kind number picks the
        /// name, and kind 19 is written as the old-style POLYLINE. Any other kind writes nothing
        /// and returns false, which makes the callers skip the entity's points as well.
        /// </summary>
        public bool WriteEntityPropertiesR11(StreamWriter writer, ref DBase DB, ref Entity e, ref EntList el)
        {
            bool result = true;
            switch (e.GetKind())
            {
                case 2:
                    writer.WriteLine("0\r\nPOINT");
                    break;
                case 1:
                    writer.WriteLine("0\r\nLINE");
                    break;
                case 8:
                    writer.WriteLine("0\r\nARC");
                    break;
                case 3:
                    writer.WriteLine("0\r\nCIRCLE");
                    break;
                case 19:
                    writer.WriteLine("0\r\nPOLYLINE");
                    break;
                case 7:
                    writer.WriteLine("0\r\nTEXT");
                    break;
                case 14:
                    writer.WriteLine("0\r\nINSERT");
                    break;
                default:
                    result = false;
                    break;
            }
            if (result)
            {
                this.m_dxfUtils.WriteProperties(writer, ref DB, ref e);
            }
            return result;
        }

        /// <summary>
        /// Walks the list from First through Next, skipping entities whose IsValid is false. Kind 7
        /// text is split into lines. Every other kind is written once, and its points and settings
        /// follow only when WriteEntityPropertiesR11 accepted the kind.
        /// </summary>
        private void WriteEntities(ref DBase DB, ref EntList el)
        {
            Entity cur;
            if (el.First(out cur))
            {
                do
                {
                    if (cur.IsValid())
                    {
                        if (cur.GetKind() == 7)
                        {
                            // Lines are written through this cloned Text2D, whose text and
                            // insertion point are overwritten for each line.
                            Text2D text2D = (Text2D)cur.Clone();
                            // CRLF is listed first so it counts as one break rather than two.
                            // StringSplitOptions.None keeps empty lines, so a blank line still
                            // becomes a TEXT with empty text and moves the next line down.
                            List<string> lines = new List<string>(text2D.GetText().Split(new[]
                            {
                                "\r\n",
                                "\r",
                                "\n"
                            }, StringSplitOptions.None));
                            double angle = text2D.GetAngle();
                            Point2D linePoint = new Point2D(text2D.GetPoint(0));
                            // Each step runs a quarter turn clockwise from the text angle and is
                            // 1.05 times the text height. For angle 0 and height 10, PolarPoint
                            // receives distance 10.5 and angle -π/2.
                            double lineStepAngle = angle - Math.PI / 2;
                            double height = text2D.GetHeight();
                            Entity entity;
                            foreach (string line in lines)
                            {
                                text2D.SetText(line);
                                // entity and text2D are the same object, so the SetPoint below
                                // moves the point where the next line is written.
                                entity = text2D;
                                if (this.WriteEntityPropertiesR11(this.m_writer, ref DB, ref entity, ref el))
                                {
                                    this.m_dxfUtils.WriteEntityPointsAndSettings(this.m_writer, ref DB, ref entity, ref el, false);
                                    // The point only advances after a line was written; the first
                                    // line uses the original insertion point.
                                    linePoint = Math2D.PolarPoint(linePoint, height * 1.05, lineStepAngle);
                                    entity.SetPoint(0, linePoint);
                                }
                            }
                        }
                        else if (this.WriteEntityPropertiesR11(this.m_writer, ref DB, ref cur, ref el))
                        {
                            this.m_dxfUtils.WriteEntityPointsAndSettings(this.m_writer, ref DB, ref cur, ref el, false);
                        }
                    }
                }
                while (el.Next(out cur));
            }
        }

        /// <summary>
        /// Wraps the database's main entity list, DB.m_EntList, in the ENTITIES section.
        /// </summary>
        private void WriteEntitiesSection(ref DBase DB)
        {
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("SECTION");
            this.m_writer.WriteLine("2");
            this.m_writer.WriteLine("ENTITIES");
            this.WriteEntities(ref DB, ref DB.m_EntList);
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("ENDSEC");
        }

        private void WriteFooter()
        {
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("EOF");
        }

        /// <summary>
        /// Writes each symbol definition, by index, as a BLOCK on layer 0 with its name, its base
        /// point under group 10 and its entities, closed by ENDBLK. In the file this section comes
        /// before ENTITIES, where the INSERTs refer to these names.
        /// </summary>
        private void WriteBlocksSection(ref DBase DB)
        {
            DB.GetSymDefs(out SymDefs symDefs);
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("SECTION");
            this.m_writer.WriteLine("2");
            this.m_writer.WriteLine("BLOCKS");
            for (int i = 0; i < symDefs.GetDefCount(); i++)
            {
                symDefs.GetDefName(i, out string blockName);
                Point2D basePoint = symDefs.GetBasePoint(i);
                symDefs.GetDef(out EntList el, blockName);
                this.m_writer.WriteLine("0");
                this.m_writer.WriteLine("BLOCK");
                this.m_writer.WriteLine("8");
                this.m_writer.WriteLine("0");
                this.m_writer.WriteLine("2");
                this.m_writer.WriteLine(blockName);
                this.m_dxfUtils.WritePoint(this.m_writer, 10, basePoint);
                this.WriteEntities(ref DB, ref el);
                this.m_writer.WriteLine("0");
                this.m_writer.WriteLine("ENDBLK");
            }
            this.m_writer.WriteLine("0");
            this.m_writer.WriteLine("ENDSEC");
        }

        /// <summary>
        /// The sections must be written in this order, each appending to the same writer. The using
        /// block flushes and closes the file after the footer. The result is always true; a failure
        /// to create or write the file surfaces as an exception, not as false.
        /// </summary>
        public bool SaveDXF(ref DBase db, string fileName)
        {
            // A new DXFUtils is made on every save, before any section writer needs it.
            this.m_dxfUtils = new DXFUtils();
            using (StreamWriter writer = new StreamWriter(fileName))
            {
                this.m_writer = writer;
                this.WriteHeader();
                this.WriteTables(ref db);
                this.WriteBlocksSection(ref db);
                this.WriteEntitiesSection(ref db);
                this.WriteFooter();
            }
            return true;
        }

        /// <summary>
        /// Set by SaveDXF for the length of one save; all the section writers append through it.
        /// </summary>
        private StreamWriter m_writer;

        private DXFUtils m_dxfUtils;
    }
}
