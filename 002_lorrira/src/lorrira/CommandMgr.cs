/*
 * Keeps a fixed table that maps short command names to numeric IDs and optional tool names, filled
 * once in the constructor. Lookups upper-case the name they are given and scan the list in
 * insertion order. They return the first record whose name matches exactly. Nothing removes or
 * reorders records, so a later record with a name already present is never found. A name that
 * matches no record yields ID 0 or an empty tool name.
 */
using System;
using System.Collections.Generic;

namespace lorrira
{
    [Serializable]
	public class CommandRec
	{
		/// <summary>
		/// IDs are not unique in the table, e.g. 1111 is given to both FB and OS.
		/// </summary>
		public int m_ID;
		public string m_CmdName;
		public string m_ToolName;
		/// <summary>
		/// Defaults to ID 0 and empty strings, the same values the lookups return for an unknown
		/// name.
		/// </summary>
		public CommandRec()
		{
			Init(0, "", "");
		}

		public void Init(int ID, string CmdName, string ToolName)
		{
			m_ID = ID;
			m_CmdName = CmdName;
			m_ToolName = ToolName;
		}
	}

	[Serializable]
	public class CommandMgr
	{
		/// <summary>
		/// Order matters, because lookups return the first matching record.
		/// </summary>
		private List<CommandRec> m_CmdList;

		public CommandMgr()
		{
			m_CmdList = new List<CommandRec>();

			// Every entry here uses the two-argument Add, so all built-in tool names are empty
			// strings; names are written upper-case so they can match the upper-cased lookup key.
			Add(2001, "AL");
			Add(2002, "AH");
			Add(2003, "AV");
			Add(2004, "AR");
			Add(2005, "AP");
			Add(2025, "BI");
			Add(1100, "BF");
			Add(2020, "BR");
			Add(2021, "BU");
			Add(2022, "BD");
			Add(2023, "BL");
			Add(2024, "BT");
			Add(2030, "CA");
			Add(2031, "CC");
			Add(2032, "CH");
			Add(2033, "CI");
			Add(2040, "CL");
			Add(2035, "CO");
			Add(2034, "CP");
			Add(1069, "CS");
			Add(1072, "CT");
			Add(1079, "CU");
			Add(2039, "CV");
			Add(2037, "C1");
			Add(2036, "C2");
			Add(2052, "DB");
			Add(2050, "DC");
			Add(1101, "DH");
			Add(1071, "DI");
			Add(2053, "DT");
			Add(2054, "DX");
			Add(2055, "DD");
			Add(2070, "ER");
			Add(2071, "EX");
			Add(2072, "XT");
			Add(2080, "FA");
			Add(1111, "FB");
			Add(2081, "FC");
			Add(2082, "FD");
			Add(1090, "FF");
			Add(1091, "FG");
			Add(2083, "FH");
			Add(1097, "FI");
			Add(2084, "FM");
			Add(2085, "FN");
			Add(2086, "FO");
			Add(2087, "FP");
			Add(2088, "FS");
			Add(2091, "FT");
			Add(2089, "FV");
			Add(2090, "FX");
			Add(2100, "GP");
			Add(2102, "GL");
			Add(1109, "GH");
			Add(2056, "DG");
			Add(2101, "GX");
			Add(1105, "IF");
			Add(2110, "IN");
			Add(2120, "LI");
			Add(2124, "LM");
			Add(2121, "LP");
			Add(2225, "LT");
			Add(2122, "LY");
			Add(2123, "LX");
			Add(2130, "MA");
			Add(2131, "MD");
			Add(1081, "MG");
			Add(2133, "MI");
			Add(1103, "ML");
			Add(1114, "MN");
			Add(2134, "MO");
			Add(2135, "MP");
			Add(2136, "MS");
			Add(2137, "MT");
			Add(2139, "MV");
			Add(2138, "MX");
			Add(2245, "MY");
			Add(1056, "NG");
			Add(2150, "NT");
			Add(2160, "OF");
			Add(2161, "OI");
			Add(2162, "OM");
			Add(2163, "OO");
			Add(2164, "OP");
			Add(1111, "OS");
			Add(2165, "OT");
			Add(1057, "OV");
			Add(2180, "PA");
			Add(1096, "PI");
			Add(2181, "PO");
			Add(2182, "PS");
			Add(1055, "PV");
			Add(1089, "QC");
			Add(2190, "RA");
			Add(2041, "RC");
			Add(2191, "RD");
			Add(2192, "RE");
			Add(1078, "RF");
			Add(2193, "RL");
			Add(2195, "RN");
			Add(2194, "RO");
			Add(1068, "RP");
			Add(2196, "RR");
			Add(2197, "RS");
			Add(2198, "RU");
			Add(2199, "RV");
			Add(2210, "SA");
			Add(1067, "SB");
			Add(2212, "SC");
			Add(1086, "SD");
			Add(2213, "SE");
			Add(2214, "SF");
			Add(2215, "SG");
			Add(2216, "SI");
			Add(2217, "SJ");
			Add(2218, "SK");
			Add(2219, "SL");
			Add(2220, "SM");
			Add(2221, "SO");
			Add(2222, "SP");
			Add(2230, "SQ");
			Add(1073, "SR");
			Add(2223, "SS");
			Add(2224, "ST");
			Add(1085, "SU");
			Add(2226, "SV");
			Add(2227, "SW");
			Add(2228, "SY");
			Add(2231, "S2");
			Add(2229, "SZ");
			Add(1080, "TB");
			Add(2240, "TD");
			Add(2241, "TE");
			Add(1106, "TF");
			Add(2242, "TM");
			Add(2243, "TP");
			Add(2244, "TR");
			Add(2247, "TT");
			// T1 shares ID 2245 with MY, and T2 and UM share 2246, so either name of a pair
			// returns the same ID.
			Add(2245, "T1");
			Add(2246, "T2");
			Add(2260, "UA");
			Add(2246, "UM");
			Add(1075, "UX");
			Add(1107, "WF");
			Add(1108, "YF");
			Add(2270, "ZA");
			Add(2271, "ZI");
			Add(2275, "ZM");
			Add(2272, "ZO");
			Add(2274, "ZP");
			Add(2277, "ZS");
			Add(2273, "ZW");
		}

		public void Add(int ID, string CmdName)
		{
			Add(ID, CmdName, "");
		}

		/// <summary>
		/// Appends without checking whether the name or ID is already present.
		/// </summary>
		public void Add(int ID, string CmdName, string ToolName)
		{
			CommandRec CR = new CommandRec();
			CR.m_ID = ID;
			CR.m_CmdName = CmdName;
			CR.m_ToolName = ToolName;
			m_CmdList.Add(CR);
		}

		public int FindIDByCmdName(string CmdNameIn)
		{
			// Upper-casing makes the match case-insensitive against the upper-case names in the
			// table, so "zm" finds ZM and returns 2275; a null argument throws here.
			string CName = CmdNameIn.ToUpper();
			foreach(CommandRec CR in m_CmdList)
			{
				if (CR.m_CmdName.Equals(CName))
				{
					return CR.m_ID;
				}
			}
			// 0 means not found; no record in the table uses it as an ID.
			return 0;
		}

		public string FindToolNameDByCmdName(string CmdName)
		{
			// As in FindIDByCmdName, the name is upper-cased before the scan, and a null argument
			// throws.
			CmdName = CmdName.ToUpper();
			string ToolName = "";
			foreach(CommandRec CR in m_CmdList)
			{
				if (CR.m_CmdName.Equals(CmdName))
				{
					return CR.m_ToolName;
				}
			}
			// An unknown name and a known name with an empty tool name both return an empty
			// string, so callers cannot tell them apart.
			return ToolName;
		}
	}
}
