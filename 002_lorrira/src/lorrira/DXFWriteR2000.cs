/*
 * Serializes a drawing database to a text DXF file in the R2000 layout, where each object carries
 * a hexadecimal handle taken from the shared counter m_handle. SaveDXF first reserves one handle
 * per symbol definition in CreateBlockHandles, because the header part needs them for its block
 * records before the blocks are written. It then writes a header-and-tables template from
 * DXFUtils, filled with the bounds and a generated layer table. The BLOCKS and ENTITIES sections
 * follow, then a fixed OBJECTS template and EOF. Entities are written through
 * WriteEntityPropertiesR2000 and DXFUtils and take their handles in file order.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Threading;

namespace lorrira
{
	public class DXFWriteR2000
	{
		/// <summary>
		/// Sets the whole calling thread to the invariant culture, so numbers are written with a
		/// period as the decimal separator; the setting outlives this object.
		/// </summary>
		public DXFWriteR2000()
		{
			Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture;
			Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture;
		}

		public void WriteFileFooter()
		{
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("EOF");
		}

		private void WriteLayer()
		{
			this.m_writer.WriteLine("  8");
			this.m_writer.WriteLine("0");
		}

		/// <summary>
		/// Writes group 5 with the handle in uppercase hex and moves the counter on; handle 1000 is
		/// written as 3E8 and leaves 1001 for the next object.
		/// </summary>
		private void WriteHandle(StreamWriter writer, ref int handle)
		{
			writer.WriteLine("  5");
			writer.WriteLine(handle.ToString("X"));
			handle++;
		}

		/// <summary>
		/// Writes the common entity head in R2000 order: type name, handle, the AcDbEntity subclass
		/// marker, the shared properties from DXFUtils, and then the type's own subclass marker.
		/// DXFUtils writes the type's data after that.
		/// </summary>
		public void WriteEntityHeaderR2000(StreamWriter writer, ref DBase DB, ref Entity e, string entityName, string dbName, ref int handle)
		{
			writer.WriteLine("  0");
			writer.WriteLine(entityName);
			this.WriteHandle(writer, ref handle);
			writer.WriteLine("100");
			writer.WriteLine("AcDbEntity");
			this.m_dxfUtils.WriteProperties(writer, ref DB, ref e);
			writer.WriteLine("100");
			writer.WriteLine(dbName);
		}

		/// <summary>
		/// Maps the kind number to an entity name and a subclass marker and writes the head, using
		/// and advancing m_handle. Kind 19 is written as LWPOLYLINE, and arcs carry the AcDbCircle
		/// marker. Other kinds write nothing, consume no handle and return false, so the caller
		/// skips them.
		/// </summary>
		public bool WriteEntityPropertiesR2000(StreamWriter writer, ref DBase DB, ref Entity e, ref EntList el)
		{
			bool result = true;
			switch (e.GetKind())
			{
			case 2:
				this.WriteEntityHeaderR2000(writer, ref DB, ref e, "POINT", "AcDbPoint", ref this.m_handle);
				break;
			case 1:
				this.WriteEntityHeaderR2000(writer, ref DB, ref e, "LINE", "AcDbLine", ref this.m_handle);
				break;
			case 8:
				this.WriteEntityHeaderR2000(writer, ref DB, ref e, "ARC", "AcDbCircle", ref this.m_handle);
				break;
			case 3:
				this.WriteEntityHeaderR2000(writer, ref DB, ref e, "CIRCLE", "AcDbCircle", ref this.m_handle);
				break;
			case 19:
				this.WriteEntityHeaderR2000(writer, ref DB, ref e, "LWPOLYLINE", "AcDbPolyline", ref this.m_handle);
				break;
			case 14:
				this.WriteEntityHeaderR2000(writer, ref DB, ref e, "INSERT", "AcDbBlockReference", ref this.m_handle);
				break;
			case 7:
				this.WriteEntityHeaderR2000(writer, ref DB, ref e, "TEXT", "AcDbText", ref this.m_handle);
				break;
			default:
				result = false;
				break;
			}
			return result;
		}

		/// <summary>
		/// Walks the list with First and Next, skips entities whose IsValid is false, and writes
		/// points and settings with the last argument true. Kind 7 text is cloned and split on
		/// CRLF, CR or LF into one TEXT per line.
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
							Text2D text2D = (Text2D)cur.Clone();
							List<string> lines = new List<string>(text2D.GetText().Split(new string[]
							{
								"\r\n",
								"\r",
								"\n"
							}, StringSplitOptions.None));
							double angle = text2D.GetAngle();
							Point2D linePoint = new Point2D(text2D.GetPoint(0));
							double lineStepAngle = angle - Math.PI / 2;
							double height = text2D.GetHeight();
							Entity entity;
							foreach (string line in lines)
							{
								// An empty line writes nothing and consumes no handle. It still
								// moves the position down one line step, so the spacing of the
								// remaining lines is kept.
								if (string.IsNullOrEmpty(line))
								{
									// Each step is 1.05 times the text height, a quarter turn
									// clockwise from the text angle. For angle 0 and height 10,
									// PolarPoint gets distance 10.5 and angle -π/2.
									linePoint = Math2D.PolarPoint(linePoint, height * 1.05, lineStepAngle);
									text2D.SetPoint(0, linePoint);
								}
								else
								{
									text2D.SetText(line);
									// entity refers to the same Text2D, so the SetPoint below sets
									// where the next line is written.
									entity = text2D;
									if (this.WriteEntityPropertiesR2000(this.m_writer, ref DB, ref entity, ref el))
									{
										this.m_dxfUtils.WriteEntityPointsAndSettings(this.m_writer, ref DB, ref entity, ref el, true);
										linePoint = Math2D.PolarPoint(linePoint, height * 1.05, lineStepAngle);
										entity.SetPoint(0, linePoint);
									}
								}
							}
						}
						else if (this.WriteEntityPropertiesR2000(this.m_writer, ref DB, ref cur, ref el))
						{
							this.m_dxfUtils.WriteEntityPointsAndSettings(this.m_writer, ref DB, ref cur, ref el, true);
						}
					}
				}
				while (el.Next(out cur));
			}
		}

		private void WriteEntitiesSection(ref DBase DB)
		{
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("SECTION");
			this.m_writer.WriteLine("  2");
			this.m_writer.WriteLine("ENTITIES");
			this.WriteEntities(ref DB, ref DB.m_EntList);
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("ENDSEC");
		}

		/// <summary>
		/// Collects each layer number used in the main list and in every symbol definition, plus
		/// layer 0, which is always present, and turns the sorted set into a LAYER table. Each
		/// layer is named by its number and gets colour 7, linetype CONTINUOUS, line weight 0 and
		/// plot style handle F. For layers {0, 3, 5} the table reports 3 entries, with record
		/// handles 100, 101 and 102.
		/// </summary>
		private string BuildLayerTable(ref DBase db)
		{
			HashSet<int> layerSet = new HashSet<int>();
			layerSet.Add(0);
			for (int i = 0; i < db.m_EntList.Count; i++)
			{
				layerSet.Add(db.m_EntList[i].GetLayer());
			}
			for (int d = 0; d < db.m_SymDefs.Count; d++)
			{
				EntList def = db.m_SymDefs[d];
				for (int i = 0; i < def.Count; i++)
				{
					layerSet.Add(def[i].GetLayer());
				}
			}
			List<int> layers = new List<int>(layerSet);
			layers.Sort();
			StringBuilder table = new StringBuilder();
			table.AppendLine("  0");
			table.AppendLine("TABLE");
			table.AppendLine("  2");
			table.AppendLine("LAYER");
			// The table's own handle is 2 and its owner is 0; each record names 2 as its owner
			// under group 330.
			table.AppendLine("  5");
			table.AppendLine("2");
			table.AppendLine("330");
			table.AppendLine("0");
			table.AppendLine("100");
			table.AppendLine("AcDbSymbolTable");
			table.AppendLine(" 70");
			table.AppendLine("    " + layers.Count.ToString());
			// Record handles start at 256 (hex 100). They stay under m_handle's first value of
			// 1000 for up to 744 layers.
			int recordHandle = 256;
			foreach (int layer in layers)
			{
				table.AppendLine("  0");
				table.AppendLine("LAYER");
				table.AppendLine("  5");
				table.AppendLine(recordHandle.ToString("X"));
				table.AppendLine("330");
				table.AppendLine("2");
				table.AppendLine("100");
				table.AppendLine("AcDbSymbolTableRecord");
				table.AppendLine("100");
				table.AppendLine("AcDbLayerTableRecord");
				table.AppendLine("  2");
				table.AppendLine(layer.ToString());
				table.AppendLine(" 70");
				table.AppendLine("    0");
				table.AppendLine(" 62");
				table.AppendLine("    7");
				table.AppendLine("  6");
				table.AppendLine("CONTINUOUS");
				table.AppendLine("370");
				table.AppendLine("    0");
				table.AppendLine("390");
				table.AppendLine("F");
				recordHandle++;
			}
			table.AppendLine("  0");
			// Append rather than AppendLine, so the text ends at ENDTAB with no line break of its
			// own.
			table.Append("ENDTAB");
			return table.ToString();
		}

		/// <summary>
		/// Fills the template's placeholders and writes it. It then appends one BLOCK_RECORD per
		/// entry of blockHandles, with its reserved handle and owner 1, and closes the table and
		/// the section. The template therefore has to end inside an open BLOCK_RECORD table.
		/// </summary>
		private void WriteSectionOne(ref DBase db, ref Dictionary<string, int> blockHandles)
		{
			BRect2D bounds = db.GetBounds();
			string header = m_dxfUtils.dxfR2000SectionOne;
			string minX = bounds.Min().x.ToString();
			string minY = bounds.Min().y.ToString();
			string maxX = bounds.Max().x.ToString();
			string maxY = bounds.Max().y.ToString();
			// Extents and limits both take the bounds' lower-left and upper-right corners.
			header = header.Replace("$CUSTOM_EXTMIN_X", minX);
			header = header.Replace("$CUSTOM_EXTMIN_Y", minY);
			header = header.Replace("$CUSTOM_EXTMAX_X", maxX);
			header = header.Replace("$CUSTOM_EXTMAX_Y", maxY);
			header = header.Replace("$CUSTOM_LIMMIN_X", minX);
			header = header.Replace("$CUSTOM_LIMMIN_Y", minY);
			header = header.Replace("$CUSTOM_LIMMAX_X", maxX);
			header = header.Replace("$CUSTOM_LIMMAX_Y", maxY);
			// The view centre, height and width-to-height aspect follow. A zero height gives
			// aspect 1.0 instead of a division by zero.
			header = header.Replace("$CUSTOM_CENTER_X", bounds.Center().x.ToString());
			header = header.Replace("$CUSTOM_CENTER_Y", bounds.Center().y.ToString());
			header = header.Replace("$CUSTOM_HEIGHT", bounds.DeltaY().ToString());
			header = header.Replace("$CUSTOM_ASPECT", (bounds.DeltaY() != 0 ? bounds.DeltaX() / bounds.DeltaY() : 1.0).ToString());
			// The layer table text replaces its placeholder as one piece, so it is fully built
			// before the header is written.
			header = header.Replace("$CUSTOM_LAYER_TABLE", this.BuildLayerTable(ref db));
			this.m_writer.WriteLine(header);
			foreach (KeyValuePair<string, int> block in blockHandles)
			{
				string blockName = block.Key;
				int blockHandle = block.Value;
				this.m_writer.WriteLine("  0");
				this.m_writer.WriteLine("BLOCK_RECORD");
				this.m_writer.WriteLine("  5");
				this.m_writer.WriteLine(blockHandle.ToString("X"));
				this.m_writer.WriteLine("330");
				this.m_writer.WriteLine("1");
				this.m_writer.WriteLine("100");
				this.m_writer.WriteLine("AcDbSymbolTableRecord");
				this.m_writer.WriteLine("100");
				this.m_writer.WriteLine("AcDbBlockTableRecord");
				this.m_writer.WriteLine("  2");
				this.m_writer.WriteLine(blockName);
			}
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("ENDTAB");
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("ENDSEC");
		}

		/// <summary>
		/// Reserves consecutive handles from m_handle, one per definition name. With m_handle at
		/// 1000 and two definitions they get 1000 and 1001, leaving 1002. A name seen twice keeps
		/// its later handle in the dictionary, and the earlier one goes unused. This must run
		/// before WriteSectionOne, whose block records need these values.
		/// </summary>
		private void CreateBlockHandles(ref DBase db, ref Dictionary<string, int> blockHandles)
		{
			db.GetSymDefs(out SymDefs symDefs);
			int defCount = symDefs.GetDefCount();
			for (int i = 0; i < defCount; i++)
			{
				symDefs.GetDefName(i, out string key);
				blockHandles[key] = this.m_handle;
				this.m_handle++;
			}
		}

		/// <summary>
		/// Writes BLOCK with a fresh handle, owned (330) by the block record handle reserved for
		/// this name, on layer 0 with flags 0. The base point is the definition's GetBase when the
		/// lookup succeeds and returns a list, and (0,0) otherwise. Group 3 repeats the name and
		/// group 1 is left empty.
		/// </summary>
		private void WriteBlockStart(ref DBase db, string blockName, int blockHandle)
		{
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("BLOCK");
			this.m_writer.WriteLine("  5");
			this.m_writer.WriteLine(this.m_handle.ToString("X"));
			this.m_handle++;
			this.m_writer.WriteLine("330");
			this.m_writer.WriteLine(blockHandle.ToString("X"));
			this.m_writer.WriteLine("100");
			this.m_writer.WriteLine("AcDbEntity");
			this.m_writer.WriteLine("  8");
			this.m_writer.WriteLine("0");
			this.m_writer.WriteLine("100");
			this.m_writer.WriteLine("AcDbBlockBegin");
			this.m_writer.WriteLine("  2");
			this.m_writer.WriteLine(blockName);
			this.m_writer.WriteLine(" 70");
			this.m_writer.WriteLine("0");
			EntList cur;
			Point2D b = new Point2D(0.0, 0.0);
			if (db.m_SymDefs.GetDef(out cur, blockName) && cur != null)
			{
				b = cur.GetBase();
			}
			this.m_writer.WriteLine(" 10");
			this.m_writer.WriteLine(b.x.ToString());
			this.m_writer.WriteLine(" 20");
			this.m_writer.WriteLine(b.y.ToString());
			this.m_writer.WriteLine(" 30");
			this.m_writer.WriteLine("0");
			this.m_writer.WriteLine("  3");
			this.m_writer.WriteLine(blockName);
			this.m_writer.WriteLine("  1");
			this.m_writer.WriteLine("");
		}

		/// <summary>
		/// Writes ENDBLK with the next handle, owned by the same block record as its BLOCK.
		/// </summary>
		private void WriteBlockEnd(ref DBase db, string blockName, int blockHandle)
		{
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("ENDBLK");
			this.m_writer.WriteLine("  5");
			this.m_writer.WriteLine(this.m_handle.ToString("X"));
			this.m_handle++;
			this.m_writer.WriteLine("330");
			this.m_writer.WriteLine(blockHandle.ToString("X"));
			this.m_writer.WriteLine("100");
			this.m_writer.WriteLine("AcDbEntity");
			this.m_writer.WriteLine("  8");
			this.m_writer.WriteLine("0");
			this.m_writer.WriteLine("100");
			this.m_writer.WriteLine("AcDbBlockEnd");
		}

		/// <summary>
		/// The definition's entities are written between BLOCK and ENDBLK, so their handles fall
		/// between the handles of those two.
		/// </summary>
		private void WriteBlock(ref DBase db, string blockName, int blockHandle)
		{
			this.WriteBlockStart(ref db, blockName, blockHandle);
			db.m_SymDefs.GetDef(out EntList el, blockName);
			this.WriteEntities(ref db, ref el);
			this.WriteBlockEnd(ref db, blockName, blockHandle);
		}

		/// <summary>
		/// Writes the fixed start of the BLOCKS section from DXFUtils, then one block per reserved
		/// name, in the dictionary's enumeration order.
		/// </summary>
		private void WriteBlocksSection(ref DBase db, ref Dictionary<string, int> blockHandles)
		{
			this.m_writer.WriteLine(this.m_dxfUtils.dxfR2000BlocksSectionStart);
			foreach (KeyValuePair<string, int> block in blockHandles)
			{
				string blockName = block.Key;
				int blockHandle = block.Value;
				this.WriteBlock(ref db, blockName, blockHandle);
			}
			this.m_writer.WriteLine("  0");
			this.m_writer.WriteLine("ENDSEC");
		}

		/// <summary>
		/// Writes the fixed OBJECTS section from DXFUtils unchanged.
		/// </summary>
		public void WriteObjects(ref DBase db)
		{
			this.m_writer.WriteLine(this.m_dxfUtils.dxfR2000Objects);
		}

		/// <summary>
		/// Handles for the block records are reserved before the file is opened, and the sections
		/// then go out in this order through one writer. The result is always true; a failure to
		/// create or write the file surfaces as an exception.
		/// </summary>
		public bool SaveDXF(ref DBase db, string fileName)
		{
			this.m_dxfUtils = new DXFUtils();
			Dictionary<string, int> blockHandles = new Dictionary<string, int>();
			this.CreateBlockHandles(ref db, ref blockHandles);
			using (StreamWriter writer = new StreamWriter(fileName))
			{
				this.m_writer = writer;
				this.WriteSectionOne(ref db, ref blockHandles);
				this.WriteBlocksSection(ref db, ref blockHandles);
				this.WriteEntitiesSection(ref db);
				this.WriteObjects(ref db);
				this.WriteFileFooter();
			}
			return true;
		}

		private StreamWriter m_writer;

		private DXFUtils m_dxfUtils;

		/// <summary>
		/// Handle counter shared by all the writer methods. SaveDXF does not reset it, so a second
		/// save on the same instance continues numbering where the first stopped.
		/// </summary>
		private int m_handle = 1000;
	}
}
