/*
 * Defines the numeric codes and command strings for the route, area, network and address requests
 * in ACT.DCWS. Most enums are bit flags whose members are ORed into one integer option.
 * COORDINATEFORMAT packs several independent fields into one value, one field per bit range. The
 * two classes hold command names as string constants, each spelled the same as its constant's
 * name.
 */
namespace ACT.DCWS;

public enum USEHIGHWAY
{
	/// <summary>
	/// USE is zero and carries no bit, so a value with none of the other flags set reads as USE;
	/// each other member is a single bit.
	/// </summary>
	USE				 = 0x0000,		// 高速道路
	NOTUSE			 = 0x0001,		// 高速道路
	PAYROADFR		 = 0x0002,		// 都市高速・都市間高速
	FERRY			 = 0x0004,		// フェリー航路
	RAILROAD		 = 0x0008,		// 鉄道
	AIRWAY			 = 0x0010,		// 航空路
	SHIP			 = 0x0040		// 船舶
};
public enum CALCKIND
{
	TIME			= 1, // 時分計算
	DIST			= 2  // 距離計算
};
public enum COORDINATEFORMAT
{
	CF_DEFAULT		= 0x00000000,	// データ形式でのデフォルト出力
	CF_DECIMAL		= 0x01000000,	// 10進書式
	// 10進書式桁数(CF_DECIMAL + 5〜15)
	CF_DECIMAL5	= (CF_DECIMAL + 5),
	/// <summary>
	/// The low bits hold the digit count, so CF_DECIMAL8 is 0x01000000 + 8 = 0x01000008.
	/// </summary>
	CF_DECIMAL6	= (CF_DECIMAL + 6),
	CF_DECIMAL7	= (CF_DECIMAL + 7),
	CF_DECIMAL8	= (CF_DECIMAL + 8),
	CF_DECIMAL9	= (CF_DECIMAL + 9),
	CF_DECIMAL10	= (CF_DECIMAL + 10),
	CF_DECIMAL11	= (CF_DECIMAL + 11),
	CF_DECIMAL12	= (CF_DECIMAL + 12),
	CF_DECIMAL13	= (CF_DECIMAL + 13),
	CF_DECIMAL14	= (CF_DECIMAL + 14),
	CF_DECIMAL15	= (CF_DECIMAL + 15),
	
	CF_BASE		 = 0x02000000,	// 基本格子単位
	CF_BASE256		= 0x02000001,	// 基本格子/256
	CF_BASE1000	 = 0x02000002,	// 基本格子/1000
	
	/// <summary>
	/// A DMS format is built by ORing fields: direction in bits 16–18, delimiter in bits 8–10,
	/// decimal in bit 4, unit in bits 0–3. For example, CF_DMS | CF_DMS_DIR_HANF |
	/// CF_DMS_DEL_PERIOD | CF_DMS_DEC_PERIOD | CF_DMS_POD_2 = 0x08010212.
	/// </summary>
	CF_DMS		 = 0x08000000,	// 度分秒書式
	
	// 左から
	// 符号形式 (CF_DMS_DIR + 0 ～ 4)
	CF_DMS_DIR_NONE   = 0x00000000,	// 出力なし
	/// <summary>
	/// Each field's NONE member is zero, which is the same as leaving that field out.
	/// </summary>
	CF_DMS_DIR_HANF   = 0x00010000,	// 半角入力形式 N31.35.59.00 (方角＋ドット書式／base256　1=1/256秒)
	CF_DMS_DIR_HANR   = 0x00020000,	// 半角逆入力形式 31.35.59.00N (ドット書式逆入力／base256    1=1/256秒)
	CF_DMS_DIR_ZENF   = 0x00030000,	// 全角入力形式 ０３１・３５・５９・００Ｎ (日本語セットに限る。base256 1=1/256秒)
	CF_DMS_DIR_ZENR   = 0x00040000,	// 全角正入力形式 Ｎ０３１・３５・５９・００ (日本語セットに限る。base256 1=1/256秒)
	// 区切り文字 (CF_DMS_DEL + 0 ～ 6)
	CF_DMS_DEL_NONE	= 0x00000000,	// 区切り文字の出力なし
	CF_DMS_DEL_SPACE   = 0x00000100,	// 半角空白
	CF_DMS_DEL_PERIOD  = 0x00000200,	// 半角ピリオド
	CF_DMS_DEL_QUOTATION = 0x00000300,	// 半角引用符
	CF_DMS_DEL_SLASH   = 0x00000400,	// 半角スラッシュ
	CF_DMS_DEL_ZHMARK  = 0x00000500,	// 半角「゜」
	CF_DMS_DEL_KANJI   = 0x00000600,	// 地理系漢字セット「度分秒」
	// 小数点表示
	CF_DMS_DEC_NONE	= 0x00000000,	// 小数点部の出力なし
	CF_DMS_DEC_PERIOD  = 0x00000010,	// 半角ピリオド区切りで小数点部出力
	
	// 右から
	// 出力単位系 (CF_DMS_POD + 0, 1, 2, 3, 4, 5)
	CF_DMS_POD_0	= 0x00000000,	// x        ＝ D
	CF_DMS_POD_1	= 0x00000001,	// x/60     ＝ D/M
	CF_DMS_POD_2	= 0x00000002,	// x/60/60  ＝ D/M/S.x
	CF_DMS_POD_3	= 0x00000003,	// x/60     ＝ D.x
	CF_DMS_POD_4	= 0x00000004,	// x/60/60  ＝ D/M.x
	CF_DMS_POD_5	= 0x00000005,	// x/60/60  ＝ D.x
	/// <summary>
	/// POD_256 sits in bit 3, above the range 0–5 used by the other unit values.
	/// </summary>
	CF_DMS_POD_256	= 0x00000008	// 基本単位系／256
}
public enum LOCSOUTPUT
{
	/// <summary>
	/// Each output enum is a plain off/on switch with values 0 and 1.
	/// </summary>
	NOTOUTPUT		= 0x00000000,
	OUTPUT			= 0x00000001
}
public enum HIGHWAYOUTPUT
{
	NOTOUTPUT		= 0x00000000,
	OUTPUT			= 0x00000001
}
public enum PNTSOUTPUT
{
	NOTOUTPUT		= 0x00000000,
	OUTPUT			= 0x00000001
}
public enum RNSOUTPUT
{
	NOTOUTPUT		= 0x00000000,
	OUTPUT			= 0x00000001
}
public enum TOLLOUTPUT
{
	NOTOUTPUT		= 0x00000000,
	OUTPUT			= 0x00000001
}
public enum TRDSOUTPUT
{
	NOTOUTPUT		= 0x00000000,
	OUTPUT			= 0x00000001
}
public enum DATUM
{
	DEFAULTDATUM	= 0x00000000,					// ｃｓｖファイルのデータに依存
	TOKYO			= 0x00000001,					// 旧日本測地系（東京測地系）
	JGD2000			= 0x00000002,					// 日本測地系２０００
	WGS84			= 0x00000003					// 世界測地系
};
public enum POLYGONKIND
{
	SINGLEPOLYGON	= 0x00000001,
	MULTIPOLYGON	= 0x00000002
};

public enum AREAKIND
{
	TIME			= 1,
	DIST			= 2
};

public enum AREADIRECTION
{
	/// <summary>
	/// CM_NORMAL and OUTFLOW share 0, and CM_REVERSE and INFLOW share 0x1000, so Enum.ToString may
	/// return either name for these values.
	/// </summary>
	CM_NORMAL 		= 0x00000000,
	CM_REVERSE 		= 0x00001000,
	OUTFLOW			= 0x00000000,
	INFLOW			= 0x00001000
};
public enum ROUTEKIND
{
	SIMPLE			= 0,
	DETAIL			= 1
};

public enum ADDRESSLEVEL
{
	NONE			= 0,
	/// <summary>
	/// Each level is one bit, so several levels can be ORed into one mask.
	/// </summary>
	PREF			= 0x00000001,
	CITY			= 0x00000002,
	TOWN			= 0x00000004,
	STREET			= 0x00000008,
	BLOCK			= 0x00000010,
	HOUSE			= 0x00000020,
	SITE			= 0x00000040
};
public enum GEOSEARCHFLAG
{
	NONE			= 0,
	ZIPSELTOP		= 1,
	ZIPDISPDLG		= 2,
	IGNOREBTN		= 4,
	ZIPSELECTR		= 8,
	ZIPSELECTRADR	= 16,
	HIDEDIALOG		= 512,
	NOCANCELBTN		= 256,
	LEVELWARNING	= 4096		// 住所レベル設定の違いを表示する
};
public enum ADDRESSCODELENGTH
{
	/// <summary>
	/// HOUSE and SITE are both 20, so the value 20 maps back to either name.
	/// </summary>
	PREF			= 2,
	CITY			= 5,
	TOWN			= 8,
	STREET			= 11,
	BLOCK			= 16,
	HOUSE			= 20,
	SITE			= 20
};
public enum NWID_CLASSA
{
	/// <summary>
	/// These bits differ from USEHIGHWAY: here AIRWAY is 0x0002, but in USEHIGHWAY it is 0x0010.
	/// </summary>
	CAR				= 0x0001,
	AIRWAY			= 0x0002,
	FERRY			= 0x0004,
	RAILROAD		= 0x0008,
	RAILROAD_FREIGHT= 0x0010,
	SHIP			= 0x0040,
	WALK			= 0x0100
};

public enum CLOSEFLAG		// 規制状態格納用フラグ
{
	/// <summary>
	/// RF_TOLLROAD and RF_HIGHWAY share 0x01, and RF_PARKING and RF_MIDLINKNODE share 0x10, so
	/// testing one flag also tests its pair.
	/// </summary>
	RF_TOLLROAD		= 0x01,		// 有料道路に該当するリンク
	RF_HIGHWAY		= 0x01,		// 高速自動車国道に該当するリンク
	RF_PAYROAD		= 0x02,		// 都市高速・都市間高速・連絡道に該当するリンク
	RF_FERRY		= 0x04,		// フェリー航路に該当するリンク
	RF_RAILROAD		= 0x08,		// 鉄道に該当するリンク
	RF_PARKING		= 0x10,		// 車両乗り入れ不可リンクに該当するリンク
	RF_MIDLINKNODE	= 0x10,		// 経由リンクノード
	RF_TOLLGATE		= 0x20,		// 料金所に該当するリンクノード
	RF_PEDESTRIANWAY= 0x40,		// 歩行者専用路に該当するリンク
	RF_CLOSED		= 0x80			// 通行止めに該当するリンク
};

public class COMMAND
{
	public const string CALCROUTE			= "CALCROUTE";
	public const string CALCOPTROUTE		= "CALCOPTROUTE";
	public const string CALCAREA			= "CALCAREA";
	public const string GETNETWORKINFO		= "GETNETWORKINFO";
	public const string GETNEARESTNODE			= "GETNEARESTNODE";
	public const string ENUMNEARNODE		= "ENUMNEARNODE";
}
public class GEOCOMMANDSTR
{
	public const string SEARCHADDRESS			= "SEARCHADDRESS";
	public const string SEARCHADDRESSCODE		= "SEARCHADDRESSCODE";
	public const string ENUMLOWERADDRESSBYCODE	= "ENUMLOWERADDRESSBYCODE";
	public const string SEARCHZIP				= "SEARCHZIP";
	public const string ENUMADDRESSBYZIP		= "ENUMADDRESSBYZIP";
	public const string GETGEOINFO				= "GETGEOINFO";
}
