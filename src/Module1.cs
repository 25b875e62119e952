/*
 * Three DevExpress localizer subclasses for grids, print preview and editors. Each one overrides
 * GetLocalizedString with a switch that maps library enum ids, written as integer casts, to
 * replacement text. Most ids take their text from Module1.q at a fixed index, and the three
 * switches share some indexes. A few ids return a literal instead. None of the overrides falls
 * back to the base class, so an id with no case gets the switch's own default text rather than the
 * library's built-in string.
 */
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Localization;
using DevExpress.XtraPrinting.Localization;

namespace QC3x
{
	/// <summary>
	/// Replaces the text shown by DevExpress grid controls while this localizer is the active grid
	/// localizer.
	/// </summary>
	public class GermanGridLocalizer : GridLocalizer
	{
		/// <summary>
		/// Only the ids listed in the switch are translated. Any other GridStringId returns an
		/// empty string, so any grid caption with no case here shows blank text.
		/// </summary>
		public override string GetLocalizedString(GridStringId id)
		{
			string result;
			GridStringId gridStringId = id;
			switch (gridStringId)
			{
				// The case labels are raw enum values, so they depend on the numbering of
				// GridStringId in the referenced DevExpress assembly. A shifted enum would send a
				// caption to a different element.
				case (GridStringId)33:
					result = Module1.q[13];
					break;
				case (GridStringId)34:
					result = Module1.q[14];
					break;
				case (GridStringId)37:
					result = Module1.q[15];
					break;
				// Ids 38 and 71 both read Module1.q[29], so changing that entry changes both
				// captions.
				case (GridStringId)38:
					result = Module1.q[29];
					break;
				case (GridStringId)79:
					result = Module1.q[16];
					break;
				case (GridStringId)39:
					result = Module1.q[17];
					break;
				case (GridStringId)41:
					result = Module1.q[18];
					break;
				// This id returns the fixed literal rather than an element of Module1.q, so it
				// does not follow the rest of the table.
				case (GridStringId)42:
					result = "xxx";
					break;
				case (GridStringId)44:
					result = Module1.q[19];
					break;
				case (GridStringId)45:
					result = Module1.q[20];
					break;
				case (GridStringId)91:
					result = Module1.q[452];
					break;
				case (GridStringId)92:
					result = Module1.q[876];
					break;
				case (GridStringId)36:
					result = Module1.q[648];
					break;
				case (GridStringId)35:
					result = Module1.q[649];
					break;
				case (GridStringId)97:
					result = Module1.q[820];
					break;
				case (GridStringId)96:
					result = Module1.q[821];
					break;
				case (GridStringId)95:
					result = Module1.q[822];
					break;
				case (GridStringId)94:
					result = Module1.q[823];
					break;
				case (GridStringId)175:
					result = Module1.q[824];
					break;
				case (GridStringId)176:
					result = Module1.q[825];
					break;
				case (GridStringId)64:
					result = Module1.q[826];
					break;
				case (GridStringId)65:
					result = Module1.q[474];
					break;
				case (GridStringId)66:
					result = Module1.q[827];
					break;
				case (GridStringId)22:
					result = Module1.q[21];
					break;
				case (GridStringId)23:
					result = Module1.q[22];
					break;
				case (GridStringId)24:
					result = Module1.q[23];
					break;
				case (GridStringId)25:
					result = Module1.q[24];
					break;
				case (GridStringId)26:
					result = Module1.q[25];
					break;
				case (GridStringId)27:
					result = Module1.q[26];
					break;
				case (GridStringId)70:
					result = Module1.q[27];
					break;
				case (GridStringId)69:
					result = Module1.q[28];
					break;
				case (GridStringId)71:
					result = Module1.q[29];
					break;
				case (GridStringId)85:
					result = Module1.q[30];
					break;
				case (GridStringId)6:
					result = Module1.q[31];
					break;
				case (GridStringId)7:
					result = Module1.q[32];
					break;
				case (GridStringId)8:
					result = Module1.q[33];
					break;
				case (GridStringId)9:
					result = Module1.q[34];
					break;
				// Ids 2 and 39 share Module1.q[17], just as ids 14 and 98 share Module1.q[12] and
				// ids 17 and 99 share Module1.q[45].
				case (GridStringId)2:
					result = Module1.q[17];
					break;
				case (GridStringId)14:
					result = Module1.q[12];
					break;
				case (GridStringId)17:
					result = Module1.q[45];
					break;
				case (GridStringId)12:
					result = Module1.q[46];
					break;
				case (GridStringId)13:
					result = Module1.q[47];
					break;
				case (GridStringId)11:
					result = Module1.q[48];
					break;
				case (GridStringId)10:
					result = Module1.q[451];
					break;
				case (GridStringId)100:
					result = Module1.q[454];
					break;
				case (GridStringId)99:
					result = Module1.q[45];
					break;
				case (GridStringId)101:
					result = Module1.q[453];
					break;
				case (GridStringId)98:
					result = Module1.q[12];
					break;
				// Ids 93 and 101 both map to Module1.q[453].
				case (GridStringId)93:
					result = Module1.q[453];
					break;
				case (GridStringId)5:
					result = Module1.q[491];
					break;
				case (GridStringId)55:
					result = Module1.q[658];
					break;
				case (GridStringId)56:
					result = Module1.q[26];
					break;
				case (GridStringId)57:
					result = Module1.q[654];
					break;
				case (GridStringId)58:
					result = Module1.q[655];
					break;
				case (GridStringId)59:
					result = Module1.q[656];
					break;
				case (GridStringId)60:
					result = Module1.q[657];
					break;
				case (GridStringId)73:
					result = Module1.q[660];
					break;
				case (GridStringId)72:
					result = Module1.q[659];
					break;
				case (GridStringId)181:
					result = Module1.q[874];
					break;
				case (GridStringId)182:
					result = Module1.q[875];
					break;
				// These five ids return their own number as text. For example, GridStringId 30
				// yields the string "30" instead of an element of Module1.q.
				case (GridStringId)3:
					result = "3";
					break;
				case (GridStringId)30:
					result = "30";
					break;
				case (GridStringId)4:
					result = "4";
					break;
				case (GridStringId)191:
					result = "191";
					break;
				case (GridStringId)89:
					result = "89";
					break;
				// An empty string is returned for every unlisted grid id, not the library default.
				default:
					result = "";
					break;
			}
			return result;
		}
	}

	/// <summary>
	/// Overrides the print-preview strings of DevExpress XtraPrinting. Its fallback differs from
	/// the grid and editor localizers.
	/// </summary>
	public class GermanPrintLocalizer : PreviewLocalizer
	{
		/// <summary>
		/// Maps the listed PreviewStringId values to Module1.q entries. Ids 1 and 2 reuse
		/// Module1.q[45] and Module1.q[12], the same entries the grid localizer uses for several
		/// ids.
		/// </summary>
		public override string GetLocalizedString(PreviewStringId id)
		{
			string result;
			PreviewStringId previewStringId = id;
			switch (previewStringId)
			{
				case (PreviewStringId)48:
					result = Module1.q[702];
					break;
				case (PreviewStringId)51:
					result = Module1.q[703];
					break;
				case (PreviewStringId)119:
					result = Module1.q[704];
					break;
				case (PreviewStringId)91:
					result = Module1.q[705];
					break;
				case (PreviewStringId)92:
					result = Module1.q[706];
					break;
				case (PreviewStringId)274:
					result = Module1.q[707];
					break;
				case (PreviewStringId)275:
					result = Module1.q[708];
					break;
				case (PreviewStringId)276:
					result = Module1.q[709];
					break;
				case (PreviewStringId)277:
					result = Module1.q[710];
					break;
				case (PreviewStringId)1:
					result = Module1.q[45];
					break;
				case (PreviewStringId)291:
					result = Module1.q[711];
					break;
				case (PreviewStringId)292:
					result = Module1.q[712];
					break;
				case (PreviewStringId)293:
					result = Module1.q[713];
					break;
				case (PreviewStringId)294:
					result = Module1.q[714];
					break;
				case (PreviewStringId)295:
					result = Module1.q[715];
					break;
				case (PreviewStringId)2:
					result = Module1.q[12];
					break;
				// Id 118 is set to an empty string on purpose, which is distinct from the default
				// branch below.
				case (PreviewStringId)118:
					result = "";
					break;
				case (PreviewStringId)213:
					result = Module1.q[716];
					break;
				case (PreviewStringId)135:
					result = Module1.q[828];
					break;
				case (PreviewStringId)93:
					result = Module1.q[794];
					break;
				// Any preview id with no case shows the three-dot literal rather than an empty
				// string, so unlisted preview texts stay visible as placeholders.
				default:
					result = "...";
					break;
			}
			return result;
		}
	}

	/// <summary>
	/// Supplies the texts for DevExpress XtraEditors controls through the editors Localizer base
	/// class.
	/// </summary>
	public class GermanEditorsLocalizer : Localizer
	{
		/// <summary>
		/// Maps StringId values to Module1.q entries, mostly running through the range 334 to 490.
		/// It returns an empty string for unlisted ids.
		/// </summary>
		public override string GetLocalizedString(StringId id)
		{
			string result;
			StringId localizedString = id;
			switch (localizedString)
			{
				case (StringId)8:
					result = Module1.q[334];
					break;
				case (StringId)9:
					result = Module1.q[335];
					break;
				case (StringId)70:
					result = Module1.q[336];
					break;
				case (StringId)67:
					result = Module1.q[337];
					break;
				case (StringId)72:
					result = Module1.q[338];
					break;
				case (StringId)69:
					result = Module1.q[339];
					break;
				case (StringId)66:
					result = Module1.q[340];
					break;
				case (StringId)71:
					result = Module1.q[341];
					break;
				case (StringId)68:
					result = Module1.q[440];
					break;
				case (StringId)76:
					result = Module1.q[342];
					break;
				case (StringId)75:
					result = Module1.q[343];
					break;
				case (StringId)78:
					result = Module1.q[344];
					break;
				case (StringId)77:
					result = Module1.q[345];
					break;
				case (StringId)79:
					result = Module1.q[346];
					break;
				case (StringId)74:
					result = Module1.q[347];
					break;
				case (StringId)46:
					result = Module1.q[360];
					break;
				case (StringId)48:
					result = Module1.q[361];
					break;
				case (StringId)47:
					result = Module1.q[362];
					break;
				case (StringId)87:
					result = Module1.q[455];
					break;
				case (StringId)88:
					result = Module1.q[456];
					break;
				case (StringId)89:
					result = Module1.q[457];
					break;
				case (StringId)90:
					result = Module1.q[458];
					break;
				case (StringId)91:
					result = Module1.q[459];
					break;
				case (StringId)105:
					result = Module1.q[460];
					break;
				case (StringId)106:
					result = Module1.q[461];
					break;
				case (StringId)92:
					result = Module1.q[462];
					break;
				case (StringId)93:
					result = Module1.q[463];
					break;
				case (StringId)94:
					result = Module1.q[464];
					break;
				case (StringId)95:
					result = Module1.q[465];
					break;
				case (StringId)96:
					result = Module1.q[466];
					break;
				case (StringId)97:
					result = Module1.q[467];
					break;
				case (StringId)100:
					result = Module1.q[468];
					break;
				case (StringId)101:
					result = Module1.q[469];
					break;
				case (StringId)102:
					result = Module1.q[470];
					break;
				case (StringId)103:
					result = Module1.q[471];
					break;
				case (StringId)104:
					result = Module1.q[472];
					break;
				case (StringId)107:
					result = Module1.q[473];
					break;
				case (StringId)108:
					result = Module1.q[474];
					break;
				case (StringId)111:
					result = Module1.q[475];
					break;
				case (StringId)83:
					result = Module1.q[476];
					break;
				case (StringId)84:
					result = Module1.q[477];
					break;
				case (StringId)85:
					result = Module1.q[478];
					break;
				case (StringId)86:
					result = Module1.q[479];
					break;
				case (StringId)115:
					result = Module1.q[480];
					break;
				case (StringId)112:
					result = Module1.q[481];
					break;
				case (StringId)113:
					result = Module1.q[482];
					break;
				case (StringId)116:
					result = Module1.q[483];
					break;
				case (StringId)121:
					result = Module1.q[484];
					break;
				case (StringId)122:
					result = Module1.q[485];
					break;
				case (StringId)123:
					result = Module1.q[486];
					break;
				case (StringId)119:
					result = Module1.q[487];
					break;
				case (StringId)117:
					result = Module1.q[488];
					break;
				case (StringId)118:
					result = Module1.q[489];
					break;
				case (StringId)120:
					result = Module1.q[490];
					break;
				// Builds a single string of sixteen elements separated by the pipe character,
				// starting with Module1.q[683] and followed by Module1.q[661] through
				// Module1.q[675] in order. The position of each element in the joined string comes
				// from this order, so reordering the terms changes which text sits in which slot.
				case (StringId)270:
					result = Module1.q[683] + "|" + Module1.q[661] + "|" + Module1.q[662] + "|" + Module1.q[663] + "|" + Module1.q[664] + "|" + Module1.q[665] + "|" + Module1.q[666] + "|" + Module1.q[667] + "|" + Module1.q[668] + "|" + Module1.q[669] + "|" + Module1.q[670] + "|" + Module1.q[671] + "|" + Module1.q[672] + "|" + Module1.q[673] + "|" + Module1.q[674] + "|" + Module1.q[675];
					break;
				// Returns the three-dot literal rather than an element of Module1.q.
				case (StringId)280:
					result = "...";
					break;
				case (StringId)283:
					result = Module1.q[45];
					break;
				// Ids 10, 11 and 283 reuse Module1.q[12] and Module1.q[45], the same entries the
				// grid and preview localizers return for several of their ids.
				case (StringId)10:
					result = Module1.q[12];
					break;
				case (StringId)11:
					result = Module1.q[45];
					break;
				case (StringId)698:
					result = Module1.q[894];
					break;
				// Like ids 3, 4, 30, 89 and 191 in the grid localizer, ids 6 and 700 here return
				// their own number as text.
				case (StringId)6:
					result = "6";
					break;
				case (StringId)98:
					result = Module1.q[895];
					break;
				case (StringId)99:
					result = Module1.q[896];
					break;
				case (StringId)700:
					result = "700";
					break;
				// Unlisted editor ids produce an empty string, as in the grid localizer.
				default:
					result = "";
					break;
			}
			return result;
		}
	}
}
