/*
 * Describes one row of a LINQ to SQL result as a plain mapped class. Each public property carries
 * a Column attribute whose Storage names the private field behind it, and whose DbType records the
 * SQL type and length of that column. LINQ to SQL creates an instance through the parameterless
 * constructor, then writes column values straight into the named storage fields, so loaded values
 * never pass through the setters. Code that reads the object afterwards goes through the getters.
 * Code that changes it goes through setters that assign only when the new value differs. There are
 * no static members, so instances share no state.
 */
using System;
using System.Data.Linq;
using System.Data.Linq.Mapping;

namespace Emp.Models
{
    /// <summary>
    /// Has no Table attribute, so LINQ to SQL cannot use it with GetTable; it can only serve as the
    /// element type of a query or function result. No Column attribute sets a Name, so each
    /// property binds to the result column that has the same name as the property.
    /// </summary>
    public class GzXzResult
    {
        /// <summary>
        /// These private fields are the Storage targets named in the attributes below; the Storage
        /// strings are looked up by name, so renaming a field without updating its matching string
        /// breaks the mapping.
        /// </summary>
        private string _大类;

        private System.Nullable<bool> _展开;

        private string _PID;

        private string _ID;

        private string _名称;

        private string _函数;

        private string _窗体;

        private System.Nullable<bool> _选中;

        private string _备注;

        /// <summary>
        /// Unlike most numeric fields here, _i is a plain short, matching its SmallInt NOT NULL
        /// column; a new instance holds 0 until a row is loaded into it.
        /// </summary>
        private short _i;

        private string _表;

        private string _q;

        private System.Nullable<short> _报表ID;

        private string _类名;

        private System.Nullable<bool> _可流;

        private System.Nullable<bool> _可签;

        private string _原名;

        private System.Nullable<int> _待签;

        private System.Nullable<bool> _实际;

        private System.Nullable<bool> _结算;

        private System.Nullable<short> _单类i;

        private string _类码;

        private System.Nullable<byte> _级;

        private System.Nullable<bool> _多态;

        private System.Nullable<byte> _样式;

        private string _报表名称;

        private System.Nullable<short> _图标;

        private System.Nullable<short> _i1;

        private System.Nullable<short> _i2;

        private System.Nullable<short> _i3;

        private System.Nullable<bool> _y1;

        private System.Nullable<bool> _y2;

        private System.Nullable<bool> _y3;

        private System.Nullable<bool> _新建;

        private System.Nullable<bool> _解锁;

        private string _k1;

        private string _k2;

        private string _k3;

        private System.Nullable<short> _ci;

        /// <summary>
        /// _对象 holds the Image column's bytes as a Binary; it is null when the column is NULL, and
        /// nothing in this class limits the size of the data.
        /// </summary>
        private System.Data.Linq.Binary _对象;

        private System.Nullable<int> _大小;

        private string _类别ID;

        private string _类别;

        private string _键词;

        private System.Nullable<bool> _评审;

        private System.Nullable<byte> _x3;

        private System.Nullable<bool> _禁建;

        private System.Nullable<bool> _末级;

        private string _Ico;

        private string _Act;

        private string _必填字段;

        private System.Nullable<short> _借方科目ID;

        private string _借方科目编号;

        private string _借方科目名称;

        private System.Nullable<short> _贷方科目ID;

        private string _贷方科目编号;

        private string _贷方科目名称;

        private System.Nullable<bool> _记账;

        private string _窗体m;

        private System.Nullable<bool> _选项;

        /// <summary>
        /// Parameterless and empty so that LINQ to SQL can create an instance before writing column
        /// values into the storage fields; until then every field is null, except _i, which is 0.
        /// </summary>
        public GzXzResult()
        {
        }

        /// <summary>
        /// NVarChar(2) is a Unicode column of at most two characters; the setter does not check
        /// length, so a longer string assigned in code is kept unchanged in the object.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_大类", DbType = "NVarChar(2)")]
        public string 大类
        {
            get
            {
                return this._大类;
            }
            set
            {
                // The inequality check skips the assignment when the value is unchanged. For
                // strings the check compares contents, so assigning an equal but separate string
                // instance leaves the old reference in place.
                if ((this._大类 != value))
                {
                    this._大类 = value;
                }
            }
        }

        /// <summary>
        /// Bit maps to bool?, so a NULL column reads back as null rather than false; callers have
        /// to decide for themselves how null should count.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_展开", DbType = "Bit")]
        public System.Nullable<bool> 展开
        {
            get
            {
                return this._展开;
            }
            set
            {
                // The nullable comparison is lifted. Null against null counts as equal and skips
                // the write, while null against false counts as different, so setting false on a
                // fresh instance does store false.
                if ((this._展开 != value))
                {
                    this._展开 = value;
                }
            }
        }

        /// <summary>
        /// PID and ID share the non-Unicode VarChar(10) type; the mapping lets PID be null but not
        /// ID.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_PID", DbType = "VarChar(10)")]
        public string PID
        {
            get
            {
                return this._PID;
            }
            set
            {
                if ((this._PID != value))
                {
                    this._PID = value;
                }
            }
        }

        /// <summary>
        /// CanBeNull = false together with NOT NULL in the DbType declares to LINQ to SQL that this
        /// column holds no nulls. The setter does not enforce this, so code can still assign null
        /// after loading.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_ID", DbType = "VarChar(10) NOT NULL", CanBeNull = false)]
        public string ID
        {
            get
            {
                return this._ID;
            }
            set
            {
                if ((this._ID != value))
                {
                    this._ID = value;
                }
            }
        }

        /// <summary>
        /// 名称 has the same not-null mapping as ID, but as NVarChar it holds up to ten Unicode
        /// characters instead of ten non-Unicode ones.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_名称", DbType = "NVarChar(10) NOT NULL", CanBeNull = false)]
        public string 名称
        {
            get
            {
                return this._名称;
            }
            set
            {
                if ((this._名称 != value))
                {
                    this._名称 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_函数", DbType = "NVarChar(20)")]
        public string 函数
        {
            get
            {
                return this._函数;
            }
            set
            {
                if ((this._函数 != value))
                {
                    this._函数 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_窗体", DbType = "NVarChar(10)")]
        public string 窗体
        {
            get
            {
                return this._窗体;
            }
            set
            {
                if ((this._窗体 != value))
                {
                    this._窗体 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_选中", DbType = "Bit")]
        public System.Nullable<bool> 选中
        {
            get
            {
                return this._选中;
            }
            set
            {
                if ((this._选中 != value))
                {
                    this._选中 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_备注", DbType = "NVarChar(20)")]
        public string 备注
        {
            get
            {
                return this._备注;
            }
            set
            {
                if ((this._备注 != value))
                {
                    this._备注 = value;
                }
            }
        }

        /// <summary>
        /// SmallInt NOT NULL maps to a short without Nullable, so this field has no way to hold
        /// NULL. The result behind this type therefore has to supply a value for i in every row.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_i", DbType = "SmallInt NOT NULL")]
        public short i
        {
            get
            {
                return this._i;
            }
            set
            {
                // For a plain short this is an ordinary value comparison. For example, with _i at
                // 3, assigning 3 does nothing and assigning 4 replaces it.
                if ((this._i != value))
                {
                    this._i = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_表", DbType = "NVarChar(8)")]
        public string 表
        {
            get
            {
                return this._表;
            }
            set
            {
                if ((this._表 != value))
                {
                    this._表 = value;
                }
            }
        }

        /// <summary>
        /// VarChar(1) allows one non-Unicode character, but the property is a string, so null and
        /// one-character values are both possible, and nothing here rejects longer strings.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_q", DbType = "VarChar(1)")]
        public string q
        {
            get
            {
                return this._q;
            }
            set
            {
                if ((this._q != value))
                {
                    this._q = value;
                }
            }
        }

        /// <summary>
        /// SmallInt maps to short?, holding -32768 to 32767 or null; the nullable wrapper is what
        /// lets a missing 报表ID be told apart from 0.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_报表ID", DbType = "SmallInt")]
        public System.Nullable<short> 报表ID
        {
            get
            {
                return this._报表ID;
            }
            set
            {
                if ((this._报表ID != value))
                {
                    this._报表ID = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_类名", DbType = "NVarChar(10)")]
        public string 类名
        {
            get
            {
                return this._类名;
            }
            set
            {
                if ((this._类名 != value))
                {
                    this._类名 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_可流", DbType = "Bit")]
        public System.Nullable<bool> 可流
        {
            get
            {
                return this._可流;
            }
            set
            {
                if ((this._可流 != value))
                {
                    this._可流 = value;
                }
            }
        }

        /// <summary>
        /// 可签 uses the same Bit-to-bool? mapping as 可流 just above; the two are separate columns and
        /// neither setter affects the other.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_可签", DbType = "Bit")]
        public System.Nullable<bool> 可签
        {
            get
            {
                return this._可签;
            }
            set
            {
                if ((this._可签 != value))
                {
                    this._可签 = value;
                }
            }
        }

        /// <summary>
        /// 原名 is the third string column mapped as not null, alongside ID and 名称. The same limit
        /// applies: only values loaded from the result are declared non-null.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_原名", DbType = "NVarChar(10) NOT NULL", CanBeNull = false)]
        public string 原名
        {
            get
            {
                return this._原名;
            }
            set
            {
                if ((this._原名 != value))
                {
                    this._原名 = value;
                }
            }
        }

        /// <summary>
        /// Int maps to int?; 待签 and 大小 are the only 32-bit integer columns here. Arithmetic with a
        /// plain int yields int? and null propagates, so 待签 + 1 is null when 待签 is null.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_待签", DbType = "Int")]
        public System.Nullable<int> 待签
        {
            get
            {
                return this._待签;
            }
            set
            {
                if ((this._待签 != value))
                {
                    this._待签 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_实际", DbType = "Bit")]
        public System.Nullable<bool> 实际
        {
            get
            {
                return this._实际;
            }
            set
            {
                if ((this._实际 != value))
                {
                    this._实际 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_结算", DbType = "Bit")]
        public System.Nullable<bool> 结算
        {
            get
            {
                return this._结算;
            }
            set
            {
                if ((this._结算 != value))
                {
                    this._结算 = value;
                }
            }
        }

        /// <summary>
        /// 单类i is SmallInt like 报表ID, so it also reads as short? and keeps null distinct from 0.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_单类i", DbType = "SmallInt")]
        public System.Nullable<short> 单类i
        {
            get
            {
                return this._单类i;
            }
            set
            {
                if ((this._单类i != value))
                {
                    this._单类i = value;
                }
            }
        }

        /// <summary>
        /// 类码 has the same one-character VarChar type as q, with the same lack of a length check in
        /// its setter.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_类码", DbType = "VarChar(1)")]
        public string 类码
        {
            get
            {
                return this._类码;
            }
            set
            {
                if ((this._类码 != value))
                {
                    this._类码 = value;
                }
            }
        }

        /// <summary>
        /// TinyInt maps to byte?, range 0 to 255. Adding to it in C# promotes the result to int?,
        /// so storing it back needs an explicit cast, and in an unchecked context (byte)(255 + 1)
        /// wraps to 0.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_级", DbType = "TinyInt")]
        public System.Nullable<byte> 级
        {
            get
            {
                return this._级;
            }
            set
            {
                if ((this._级 != value))
                {
                    this._级 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_多态", DbType = "Bit")]
        public System.Nullable<bool> 多态
        {
            get
            {
                return this._多态;
            }
            set
            {
                if ((this._多态 != value))
                {
                    this._多态 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_样式", DbType = "TinyInt")]
        public System.Nullable<byte> 样式
        {
            get
            {
                return this._样式;
            }
            set
            {
                if ((this._样式 != value))
                {
                    this._样式 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_报表名称", DbType = "NVarChar(24)")]
        public string 报表名称
        {
            get
            {
                return this._报表名称;
            }
            set
            {
                if ((this._报表名称 != value))
                {
                    this._报表名称 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_图标", DbType = "SmallInt")]
        public System.Nullable<short> 图标
        {
            get
            {
                return this._图标;
            }
            set
            {
                if ((this._图标 != value))
                {
                    this._图标 = value;
                }
            }
        }

        /// <summary>
        /// i1, i2 and i3 are independent SmallInt columns with identical mapping; their setters do
        /// not refer to each other, so any rule linking them is kept outside this class.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_i1", DbType = "SmallInt")]
        public System.Nullable<short> i1
        {
            get
            {
                return this._i1;
            }
            set
            {
                if ((this._i1 != value))
                {
                    this._i1 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_i2", DbType = "SmallInt")]
        public System.Nullable<short> i2
        {
            get
            {
                return this._i2;
            }
            set
            {
                if ((this._i2 != value))
                {
                    this._i2 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_i3", DbType = "SmallInt")]
        public System.Nullable<short> i3
        {
            get
            {
                return this._i3;
            }
            set
            {
                if ((this._i3 != value))
                {
                    this._i3 = value;
                }
            }
        }

        /// <summary>
        /// y1, y2 and y3 are Bit columns mapped to bool?, and each can independently hold true,
        /// false or null.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_y1", DbType = "Bit")]
        public System.Nullable<bool> y1
        {
            get
            {
                return this._y1;
            }
            set
            {
                if ((this._y1 != value))
                {
                    this._y1 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_y2", DbType = "Bit")]
        public System.Nullable<bool> y2
        {
            get
            {
                return this._y2;
            }
            set
            {
                if ((this._y2 != value))
                {
                    this._y2 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_y3", DbType = "Bit")]
        public System.Nullable<bool> y3
        {
            get
            {
                return this._y3;
            }
            set
            {
                if ((this._y3 != value))
                {
                    this._y3 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_新建", DbType = "Bit")]
        public System.Nullable<bool> 新建
        {
            get
            {
                return this._新建;
            }
            set
            {
                if ((this._新建 != value))
                {
                    this._新建 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_解锁", DbType = "Bit")]
        public System.Nullable<bool> 解锁
        {
            get
            {
                return this._解锁;
            }
            set
            {
                if ((this._解锁 != value))
                {
                    this._解锁 = value;
                }
            }
        }

        /// <summary>
        /// k1, k2 and k3 are NVarChar(8) columns of up to eight Unicode characters each; like the
        /// other strings, they are stored exactly as given.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_k1", DbType = "NVarChar(8)")]
        public string k1
        {
            get
            {
                return this._k1;
            }
            set
            {
                if ((this._k1 != value))
                {
                    this._k1 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_k2", DbType = "NVarChar(8)")]
        public string k2
        {
            get
            {
                return this._k2;
            }
            set
            {
                if ((this._k2 != value))
                {
                    this._k2 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_k3", DbType = "NVarChar(8)")]
        public string k3
        {
            get
            {
                return this._k3;
            }
            set
            {
                if ((this._k3 != value))
                {
                    this._k3 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_ci", DbType = "SmallInt")]
        public System.Nullable<short> ci
        {
            get
            {
                return this._ci;
            }
            set
            {
                if ((this._ci != value))
                {
                    this._ci = value;
                }
            }
        }

        /// <summary>
        /// The getter returns the Binary instance held in the field itself rather than a new one,
        /// so every caller that reads 对象 receives that same instance.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_对象", DbType = "Image")]
        public System.Data.Linq.Binary 对象
        {
            get
            {
                return this._对象;
            }
            set
            {
                if ((this._对象 != value))
                {
                    this._对象 = value;
                }
            }
        }

        /// <summary>
        /// 大小 is an Int column kept separate from 对象, and nothing here derives it from the binary's
        /// length. If one is set without the other, the two can disagree.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_大小", DbType = "Int")]
        public System.Nullable<int> 大小
        {
            get
            {
                return this._大小;
            }
            set
            {
                if ((this._大小 != value))
                {
                    this._大小 = value;
                }
            }
        }

        /// <summary>
        /// 类别ID is VarChar(8) and 类别 is NVarChar(8); they are mapped independently, so setting one
        /// never updates the other.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_类别ID", DbType = "VarChar(8)")]
        public string 类别ID
        {
            get
            {
                return this._类别ID;
            }
            set
            {
                if ((this._类别ID != value))
                {
                    this._类别ID = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_类别", DbType = "NVarChar(8)")]
        public string 类别
        {
            get
            {
                return this._类别;
            }
            set
            {
                if ((this._类别 != value))
                {
                    this._类别 = value;
                }
            }
        }

        /// <summary>
        /// NVarChar(4) limits 键词 to four Unicode characters, which makes it the second shortest
        /// Unicode column here after 大类.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_键词", DbType = "NVarChar(4)")]
        public string 键词
        {
            get
            {
                return this._键词;
            }
            set
            {
                if ((this._键词 != value))
                {
                    this._键词 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_评审", DbType = "Bit")]
        public System.Nullable<bool> 评审
        {
            get
            {
                return this._评审;
            }
            set
            {
                if ((this._评审 != value))
                {
                    this._评审 = value;
                }
            }
        }

        /// <summary>
        /// x3 is TinyInt, so byte?, unlike i1 to i3, which are SmallInt; values above 255 cannot be
        /// held in it.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_x3", DbType = "TinyInt")]
        public System.Nullable<byte> x3
        {
            get
            {
                return this._x3;
            }
            set
            {
                if ((this._x3 != value))
                {
                    this._x3 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_禁建", DbType = "Bit")]
        public System.Nullable<bool> 禁建
        {
            get
            {
                return this._禁建;
            }
            set
            {
                if ((this._禁建 != value))
                {
                    this._禁建 = value;
                }
            }
        }

        /// <summary>
        /// 末级 is another Bit column read as bool?; a test such as 末级 == true is false both for null
        /// and for false.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_末级", DbType = "Bit")]
        public System.Nullable<bool> 末级
        {
            get
            {
                return this._末级;
            }
            set
            {
                if ((this._末级 != value))
                {
                    this._末级 = value;
                }
            }
        }

        /// <summary>
        /// Ico is NVarChar(10) and Act is VarChar(8); both are plainly mapped strings, and this
        /// class does not relate Ico to the numeric 图标 column.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_Ico", DbType = "NVarChar(10)")]
        public string Ico
        {
            get
            {
                return this._Ico;
            }
            set
            {
                if ((this._Ico != value))
                {
                    this._Ico = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_Act", DbType = "VarChar(8)")]
        public string Act
        {
            get
            {
                return this._Act;
            }
            set
            {
                if ((this._Act != value))
                {
                    this._Act = value;
                }
            }
        }

        /// <summary>
        /// 必填字段 is the widest string column, NVarChar(64); it is stored as one string, and nothing
        /// here splits or validates its contents.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_必填字段", DbType = "NVarChar(64)")]
        public string 必填字段
        {
            get
            {
                return this._必填字段;
            }
            set
            {
                if ((this._必填字段 != value))
                {
                    this._必填字段 = value;
                }
            }
        }

        /// <summary>
        /// The three 借方科目 columns are typed SmallInt for the ID, VarChar(16) for 编号 and
        /// NVarChar(12) for 名称, and each is mapped separately. This class checks neither that they
        /// match one another nor that they are null together.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_借方科目ID", DbType = "SmallInt")]
        public System.Nullable<short> 借方科目ID
        {
            get
            {
                return this._借方科目ID;
            }
            set
            {
                if ((this._借方科目ID != value))
                {
                    this._借方科目ID = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_借方科目编号", DbType = "VarChar(16)")]
        public string 借方科目编号
        {
            get
            {
                return this._借方科目编号;
            }
            set
            {
                if ((this._借方科目编号 != value))
                {
                    this._借方科目编号 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_借方科目名称", DbType = "NVarChar(12)")]
        public string 借方科目名称
        {
            get
            {
                return this._借方科目名称;
            }
            set
            {
                if ((this._借方科目名称 != value))
                {
                    this._借方科目名称 = value;
                }
            }
        }

        /// <summary>
        /// The 贷方科目 columns mirror the 借方科目 ones in type and length, and they are just as
        /// independent of each other and of those columns.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_贷方科目ID", DbType = "SmallInt")]
        public System.Nullable<short> 贷方科目ID
        {
            get
            {
                return this._贷方科目ID;
            }
            set
            {
                if ((this._贷方科目ID != value))
                {
                    this._贷方科目ID = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_贷方科目编号", DbType = "VarChar(16)")]
        public string 贷方科目编号
        {
            get
            {
                return this._贷方科目编号;
            }
            set
            {
                if ((this._贷方科目编号 != value))
                {
                    this._贷方科目编号 = value;
                }
            }
        }

        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_贷方科目名称", DbType = "NVarChar(12)")]
        public string 贷方科目名称
        {
            get
            {
                return this._贷方科目名称;
            }
            set
            {
                if ((this._贷方科目名称 != value))
                {
                    this._贷方科目名称 = value;
                }
            }
        }

        /// <summary>
        /// 记账 follows the other Bit columns: a NULL in the result reads as null, which code has to
        /// handle apart from false.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_记账", DbType = "Bit")]
        public System.Nullable<bool> 记账
        {
            get
            {
                return this._记账;
            }
            set
            {
                if ((this._记账 != value))
                {
                    this._记账 = value;
                }
            }
        }

        /// <summary>
        /// 窗体m is NVarChar(5), half the length of 窗体 at NVarChar(10); the two are separate columns,
        /// and neither setter touches the other.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_窗体m", DbType = "NVarChar(5)")]
        public string 窗体m
        {
            get
            {
                return this._窗体m;
            }
            set
            {
                if ((this._窗体m != value))
                {
                    this._窗体m = value;
                }
            }
        }

        /// <summary>
        /// 选项 is the last mapped column. Adding a new column takes a private field, a property and
        /// a Column attribute whose Storage string matches that field name exactly.
        /// </summary>
        [global::System.Data.Linq.Mapping.ColumnAttribute(Storage = "_选项", DbType = "Bit")]
        public System.Nullable<bool> 选项
        {
            get
            {
                return this._选项;
            }
            set
            {
                if ((this._选项 != value))
                {
                    this._选项 = value;
                }
            }
        }
    }
}
