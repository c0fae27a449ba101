using System;
using System.Globalization;
using System.IO;
using lorrira;

namespace BrariMex
{
    /// <summary>
    /// Reads a DXF file (R11 or R2000, as the two writers write them) into a DBase: the layer
    /// table, the blocks as symbol definitions and the entities. It reads
    /// group code/value pairs and hands each section's pairs, ENDSEC included, to that section's
    /// parser; sections it does not know are skipped.
    /// </summary>
    public class DXFParse
    {
        public DBase m_DB;
        /// <summary>
        /// Read only the blocks (a symbol library); the ENTITIES section is skipped.
        /// </summary>
        public bool m_DefsOnly = false;
        /// <summary>
        /// Applied to the ENTITIES section's entities as they are added (e.g. to merge a drawing
        /// at a point); null leaves them where they are.
        /// </summary>
        public Matrix m_Transform = null;

        public DXFParse()
        {
        }

        /// <summary>
        /// Reads the file into the drawing (adding to what it holds; a block replaces a
        /// definition of the same name). False when the file ends before EOF or a group code is
        /// not a number.
        /// </summary>
        public bool Parse(ref DBase db, string fileName)
        {
            m_DB = db;
            bool oldSection = db.m_EntitySection;
            string oldDefName = db.m_DefSectionName;
            try
            {
                using (StreamReader reader = new StreamReader(fileName))
                {
                    ISectionParser section = null;
                    bool inSection = false;
                    bool named = false;
                    string codeLine;
                    while ((codeLine = reader.ReadLine()) != null)
                    {
                        string value = reader.ReadLine();
                        int code;
                        if (value == null || !int.TryParse(codeLine.Trim(), out code))
                        {
                            return false;
                        }
                        string trimmed = value.Trim();
                        if (!inSection)
                        {
                            if (code == 0 && trimmed == "EOF")
                            {
                                return true;
                            }
                            if (code == 0 && trimmed == "SECTION")
                            {
                                inSection = true;
                                named = false;
                                section = null;
                            }
                            continue;
                        }
                        if (code == 2 && !named)
                        {
                            section = NewSection(trimmed);
                            named = true;
                            continue;
                        }
                        if (section != null)
                        {
                            section.ParseGroupCode(this, code, code == 1 || code == 3 ? value : trimmed);
                        }
                        if (code == 0 && trimmed == "ENDSEC")
                        {
                            inSection = false;
                            section = null;
                        }
                    }
                    return false;
                }
            }
            finally
            {
                db.m_EntitySection = oldSection;
                db.m_DefSectionName = oldDefName;
            }
        }

        private ISectionParser NewSection(string name)
        {
            switch (name)
            {
                case "TABLES": return new TablesSectionParser();
                case "BLOCKS": return new BlocksSectionParser();
                case "ENTITIES": return m_DefsOnly ? null : new EntitiesSectionParser();
                default: return null;
            }
        }

        internal static double ToDouble(string value)
        {
            double d;
            return double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, out d) ? d : 0.0;
        }

        internal static int ToInt(string value)
        {
            int i;
            return int.TryParse(value, NumberStyles.Integer, CultureInfo.InvariantCulture, out i) ? i : 0;
        }
    }
}
