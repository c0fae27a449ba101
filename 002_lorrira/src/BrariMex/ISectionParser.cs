/*
 * Declares one callback that receives each group code and its value, together with the parse
 * state.
 */
namespace BrariMex
{
    internal interface ISectionParser
    {
        void ParseGroupCode(DXFParse parse, int groupcode, string value);
    }
}
