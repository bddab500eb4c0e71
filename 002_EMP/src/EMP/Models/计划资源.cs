/*
 * Maps each row of the dbo.计划资源 table to one object that LINQ to SQL can load, track and write
 * back, keeping one private field per column behind a public property. Every property setter
 * follows the same path: it leaves the field alone if the new value equals the old one, and
 * otherwise calls the matching partial Changing hook, raises PropertyChanging, stores the value,
 * raises PropertyChanged with the property name and finally calls the matching partial Changed
 * hook. The row's identity is the pair 单ID and 序号, while ID is a separate database-generated
 * column that is read back from the database. Column types, lengths and null rules live only in
 * the mapping attributes, so the setters do not check them and the database applies them when
 * changes are submitted.
 */
namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.计划资源")]
	public partial class 计划资源 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared, read-only-in-practice instance is passed with every PropertyChanging event,
		/// so a set allocates no event-args object; because its property name is String.Empty, a
		/// PropertyChanging listener cannot tell which property is about to change and has to treat
		/// the whole object as changing.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Backing value for the first half of the composite key; as a plain int it starts at 0 on
		/// a new object until a caller assigns it.
		/// </summary>
		private int _单ID;
		
		/// <summary>
		/// Starts as null on a new object even though the mapped column is NOT NULL, so a value
		/// must be assigned before the row is inserted or the database rejects it.
		/// </summary>
		private string _资源编号;
		
		/// <summary>
		/// Nullable decimal fields like this one hold null to stand for SQL NULL, which is distinct
		/// from zero: a row with no quantity and a row with quantity 0 stay distinguishable.
		/// </summary>
		private System.Nullable<decimal> _需用量;
		
		private System.Nullable<decimal> _库存量;
		
		private string _要求质量;
		
		/// <summary>
		/// Held as a nullable System.DateTime; the SQL datetime column covers a narrower range than
		/// System.DateTime, so a value such as DateTime.MinValue cannot be stored even though this
		/// field accepts it.
		/// </summary>
		private System.Nullable<System.DateTime> _要求时间;
		
		private string _送料地点;
		
		private System.Nullable<decimal> _采购量;
		
		private System.Nullable<decimal> _调拨量;
		
		private System.Nullable<decimal> _甲供量;
		
		private System.Nullable<int> _供方ID;
		
		private string _备注;
		
		private System.Nullable<decimal> _预算价;
		
		private System.Nullable<decimal> _市场价;
		
		private System.Nullable<decimal> _采购价;
		
		private System.Nullable<decimal> _开累数量;
		
		private System.Nullable<decimal> _入库总量;
		
		private System.Nullable<decimal> _供应余量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _合价;
		
		private string _名称与规格;
		
		private string _单位;
		
		private System.Nullable<decimal> _实际量;
		
		private System.Nullable<decimal> _降低量;
		
		private System.Nullable<decimal> _实际合价;
		
		private System.Nullable<decimal> _降低额;
		
		private System.Nullable<int> _设备ID;
		
		private string _设备编号;
		
		private string _设备名称;
		
		private string _部位名称;
		
		private string _用途说明;
		
		private System.Nullable<decimal> _审定量;
		
		private System.Nullable<int> _职员ID;
		
		private string _使用人;
		
		private System.Nullable<decimal> _工程用量;
		
		private System.Nullable<decimal> _施工用量;
		
		/// <summary>
		/// Backing value for the identity column; it stays 0 on a new object until LINQ to SQL
		/// reads the generated number back after the insert.
		/// </summary>
		private int _ID;
		
		/// <summary>
		/// Second half of the composite key, held as a 16-bit short, so it only ranges from -32768
		/// to 32767.
		/// </summary>
		private short _序号;
		
		private System.Nullable<decimal> _入库量;
		
		private System.Nullable<decimal> _待入量;
		
		private System.Nullable<decimal> _月目标量;
		
		private System.Nullable<decimal> _目标数量;
		
		private System.Nullable<decimal> _中标数量;
		
		private string _入库单号;
		
		/// <summary>
		/// A non-nullable int like 单ID, so it defaults to 0 rather than null and the column has no
		/// way to say "not set".
		/// </summary>
		private int _资源ID;
		
		private string _供方名称;
		
		private System.Nullable<decimal> _返库量;
		
		private string _技术标准;
		
		private System.Nullable<decimal> _损耗比例;
		
		private string _采购员;
		
		/// <summary>
		/// Nullable int backing the bi property; null here maps to SQL NULL.
		/// </summary>
		private System.Nullable<int> _bi;
		
		private System.Nullable<decimal> _中标单价;
		
		private System.Nullable<decimal> _目标单价;
		
		/// <summary>
		/// Held as a nullable byte, so any non-null value is within 0 to 255, matching the TinyInt
		/// column.
		/// </summary>
		private System.Nullable<byte> _选序;
		
		/// <summary>
		/// First of nine numbered 单价n/合价n field pairs, each matched by a 品牌n string further down;
		/// the class stores every one of them independently and computes none from another.
		/// </summary>
		private System.Nullable<decimal> _单价1;
		
		private System.Nullable<decimal> _合价1;
		
		private System.Nullable<decimal> _单价2;
		
		private System.Nullable<decimal> _合价2;
		
		private System.Nullable<decimal> _单价3;
		
		private System.Nullable<decimal> _合价3;
		
		private System.Nullable<decimal> _单价4;
		
		private System.Nullable<decimal> _合价4;
		
		private System.Nullable<decimal> _单价5;
		
		private System.Nullable<decimal> _合价5;
		
		private System.Nullable<decimal> _单价6;
		
		private System.Nullable<decimal> _合价6;
		
		private System.Nullable<decimal> _单价7;
		
		private System.Nullable<decimal> _合价7;
		
		private System.Nullable<decimal> _单价8;
		
		private System.Nullable<decimal> _合价8;
		
		private System.Nullable<int> _询价单ID;
		
		private System.Nullable<decimal> _计划租天;
		
		private System.Nullable<decimal> _目标租天;
		
		private System.Nullable<decimal> _最低单价;
		
		private System.Nullable<decimal> _目标合价;
		
		private System.Nullable<decimal> _中标合价;
		
		private System.Nullable<decimal> _开累单价;
		
		private System.Nullable<decimal> _开累合价;
		
		/// <summary>
		/// These three flags are nullable bools, so each has three states: null, false and true,
		/// and null is not treated as false anywhere in this class.
		/// </summary>
		private System.Nullable<bool> _量超;
		
		private System.Nullable<bool> _单超;
		
		private System.Nullable<bool> _价超;
		
		private System.Nullable<decimal> _单价9;
		
		private System.Nullable<decimal> _合价9;
		
		/// <summary>
		/// First of nine brand strings that parallel the numbered price pairs; each maps to an
		/// NVarChar(4) column.
		/// </summary>
		private string _品牌1;
		
		private string _品牌2;
		
		private string _品牌3;
		
		private string _品牌4;
		
		private string _品牌5;
		
		private string _品牌6;
		
		private string _品牌7;
		
		private string _品牌8;
		
		private string _品牌9;
		
		#region 可扩展性方法定义
    /// <summary>
    /// Partial hook run at the end of the constructor; C# drops calls to a partial method that has
    /// no body anywhere in the class, so until another part of the partial class supplies one it
    /// costs nothing.
    /// </summary>
    partial void OnCreated();
    /// <summary>
    /// Each Changing hook receives the proposed value before anything is stored, so an
    /// implementation can inspect or reject it (for example by throwing) while the field still
    /// holds the old value.
    /// </summary>
    partial void On单IDChanging(int value);
    /// <summary>
    /// Each Changed hook takes no arguments and runs after the field is written and PropertyChanged
    /// has fired, so an implementation reads the new value through the property itself.
    /// </summary>
    partial void On单IDChanged();
    partial void On资源编号Changing(string value);
    partial void On资源编号Changed();
    partial void On需用量Changing(System.Nullable<decimal> value);
    partial void On需用量Changed();
    partial void On库存量Changing(System.Nullable<decimal> value);
    partial void On库存量Changed();
    partial void On要求质量Changing(string value);
    partial void On要求质量Changed();
    partial void On要求时间Changing(System.Nullable<System.DateTime> value);
    partial void On要求时间Changed();
    partial void On送料地点Changing(string value);
    partial void On送料地点Changed();
    partial void On采购量Changing(System.Nullable<decimal> value);
    partial void On采购量Changed();
    partial void On调拨量Changing(System.Nullable<decimal> value);
    partial void On调拨量Changed();
    partial void On甲供量Changing(System.Nullable<decimal> value);
    partial void On甲供量Changed();
    /// <summary>
    /// Hooks for properties whose names end in ID are spelled with a trailing underscore
    /// (On供方ID_Changing), so a body written elsewhere must match that exact spelling or it will not
    /// bind to these calls.
    /// </summary>
    partial void On供方ID_Changing(System.Nullable<int> value);
    partial void On供方ID_Changed();
    partial void On备注Changing(string value);
    partial void On备注Changed();
    partial void On预算价Changing(System.Nullable<decimal> value);
    partial void On预算价Changed();
    partial void On市场价Changing(System.Nullable<decimal> value);
    partial void On市场价Changed();
    partial void On采购价Changing(System.Nullable<decimal> value);
    partial void On采购价Changed();
    partial void On开累数量Changing(System.Nullable<decimal> value);
    partial void On开累数量Changed();
    partial void On入库总量Changing(System.Nullable<decimal> value);
    partial void On入库总量Changed();
    partial void On供应余量Changing(System.Nullable<decimal> value);
    partial void On供应余量Changed();
    partial void On单价Changing(System.Nullable<decimal> value);
    partial void On单价Changed();
    partial void On合价Changing(System.Nullable<decimal> value);
    partial void On合价Changed();
    partial void On名称与规格Changing(string value);
    partial void On名称与规格Changed();
    partial void On单位Changing(string value);
    partial void On单位Changed();
    partial void On实际量Changing(System.Nullable<decimal> value);
    partial void On实际量Changed();
    partial void On降低量Changing(System.Nullable<decimal> value);
    partial void On降低量Changed();
    partial void On实际合价Changing(System.Nullable<decimal> value);
    partial void On实际合价Changed();
    partial void On降低额Changing(System.Nullable<decimal> value);
    partial void On降低额Changed();
    partial void On设备ID_Changing(System.Nullable<int> value);
    partial void On设备ID_Changed();
    partial void On设备编号Changing(string value);
    partial void On设备编号Changed();
    partial void On设备名称Changing(string value);
    partial void On设备名称Changed();
    partial void On部位名称Changing(string value);
    partial void On部位名称Changed();
    partial void On用途说明Changing(string value);
    partial void On用途说明Changed();
    partial void On审定量Changing(System.Nullable<decimal> value);
    partial void On审定量Changed();
    partial void On职员ID_Changing(System.Nullable<int> value);
    partial void On职员ID_Changed();
    partial void On使用人Changing(string value);
    partial void On使用人Changed();
    partial void On工程用量Changing(System.Nullable<decimal> value);
    partial void On工程用量Changed();
    partial void On施工用量Changing(System.Nullable<decimal> value);
    partial void On施工用量Changed();
    /// <summary>
    /// Unlike the other ID hooks, the ones for the ID property carry no underscore, so the spelling
    /// has to be copied exactly from this declaration.
    /// </summary>
    partial void OnIDChanging(int value);
    partial void OnIDChanged();
    partial void On序号Changing(short value);
    partial void On序号Changed();
    partial void On入库量Changing(System.Nullable<decimal> value);
    partial void On入库量Changed();
    partial void On待入量Changing(System.Nullable<decimal> value);
    partial void On待入量Changed();
    partial void On月目标量Changing(System.Nullable<decimal> value);
    partial void On月目标量Changed();
    partial void On目标数量Changing(System.Nullable<decimal> value);
    partial void On目标数量Changed();
    partial void On中标数量Changing(System.Nullable<decimal> value);
    partial void On中标数量Changed();
    partial void On入库单号Changing(string value);
    partial void On入库单号Changed();
    partial void On资源ID_Changing(int value);
    partial void On资源ID_Changed();
    partial void On供方名称Changing(string value);
    partial void On供方名称Changed();
    partial void On返库量Changing(System.Nullable<decimal> value);
    partial void On返库量Changed();
    partial void On技术标准Changing(string value);
    partial void On技术标准Changed();
    partial void On损耗比例Changing(System.Nullable<decimal> value);
    partial void On损耗比例Changed();
    partial void On采购员Changing(string value);
    partial void On采购员Changed();
    /// <summary>
    /// Follows the underscore spelling like the ID-suffixed hooks, so an implementation must be
    /// named Onbi_Changing and Onbi_Changed.
    /// </summary>
    partial void Onbi_Changing(System.Nullable<int> value);
    partial void Onbi_Changed();
    partial void On中标单价Changing(System.Nullable<decimal> value);
    partial void On中标单价Changed();
    partial void On目标单价Changing(System.Nullable<decimal> value);
    partial void On目标单价Changed();
    partial void On选序Changing(System.Nullable<byte> value);
    partial void On选序Changed();
    partial void On单价1Changing(System.Nullable<decimal> value);
    partial void On单价1Changed();
    partial void On合价1Changing(System.Nullable<decimal> value);
    partial void On合价1Changed();
    partial void On单价2Changing(System.Nullable<decimal> value);
    partial void On单价2Changed();
    partial void On合价2Changing(System.Nullable<decimal> value);
    partial void On合价2Changed();
    partial void On单价3Changing(System.Nullable<decimal> value);
    partial void On单价3Changed();
    partial void On合价3Changing(System.Nullable<decimal> value);
    partial void On合价3Changed();
    partial void On单价4Changing(System.Nullable<decimal> value);
    partial void On单价4Changed();
    partial void On合价4Changing(System.Nullable<decimal> value);
    partial void On合价4Changed();
    partial void On单价5Changing(System.Nullable<decimal> value);
    partial void On单价5Changed();
    partial void On合价5Changing(System.Nullable<decimal> value);
    partial void On合价5Changed();
    partial void On单价6Changing(System.Nullable<decimal> value);
    partial void On单价6Changed();
    partial void On合价6Changing(System.Nullable<decimal> value);
    partial void On合价6Changed();
    partial void On单价7Changing(System.Nullable<decimal> value);
    partial void On单价7Changed();
    partial void On合价7Changing(System.Nullable<decimal> value);
    partial void On合价7Changed();
    partial void On单价8Changing(System.Nullable<decimal> value);
    partial void On单价8Changed();
    partial void On合价8Changing(System.Nullable<decimal> value);
    partial void On合价8Changed();
    partial void On询价单ID_Changing(System.Nullable<int> value);
    partial void On询价单ID_Changed();
    partial void On计划租天Changing(System.Nullable<decimal> value);
    partial void On计划租天Changed();
    partial void On目标租天Changing(System.Nullable<decimal> value);
    partial void On目标租天Changed();
    partial void On最低单价Changing(System.Nullable<decimal> value);
    partial void On最低单价Changed();
    partial void On目标合价Changing(System.Nullable<decimal> value);
    partial void On目标合价Changed();
    partial void On中标合价Changing(System.Nullable<decimal> value);
    partial void On中标合价Changed();
    partial void On开累单价Changing(System.Nullable<decimal> value);
    partial void On开累单价Changed();
    partial void On开累合价Changing(System.Nullable<decimal> value);
    partial void On开累合价Changed();
    partial void On量超Changing(System.Nullable<bool> value);
    partial void On量超Changed();
    partial void On单超Changing(System.Nullable<bool> value);
    partial void On单超Changed();
    partial void On价超Changing(System.Nullable<bool> value);
    partial void On价超Changed();
    partial void On单价9Changing(System.Nullable<decimal> value);
    partial void On单价9Changed();
    partial void On合价9Changing(System.Nullable<decimal> value);
    partial void On合价9Changed();
    partial void On品牌1Changing(string value);
    partial void On品牌1Changed();
    partial void On品牌2Changing(string value);
    partial void On品牌2Changed();
    partial void On品牌3Changing(string value);
    partial void On品牌3Changed();
    partial void On品牌4Changing(string value);
    partial void On品牌4Changed();
    partial void On品牌5Changing(string value);
    partial void On品牌5Changed();
    partial void On品牌6Changing(string value);
    partial void On品牌6Changed();
    partial void On品牌7Changing(string value);
    partial void On品牌7Changed();
    partial void On品牌8Changing(string value);
    partial void On品牌8Changed();
    partial void On品牌9Changing(string value);
    partial void On品牌9Changed();
    #endregion

		/// <summary>
		/// Sets no field values itself: every int and short starts at 0 and every string and
		/// nullable starts at null, and only the OnCreated hook can change that at construction
		/// time.
		/// </summary>
		public 计划资源()
		{
			// Called last in the constructor so that a partial implementation can set defaults or
			// attach handlers; it runs before any property change events can reach outside
			// listeners.
			OnCreated();
		}
		
		/// <summary>
		/// Marked as a primary key together with 序号, so LINQ to SQL identifies a row by the pair;
		/// for example two objects with 单ID 7 and 序号 1 and 2 are different rows, while a second
		/// load of 7/1 resolves to the same tracked object.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				// Compares before doing anything, so assigning the value the field already holds
				// raises no events, calls no hooks and does not mark the object as changed.
				if ((this._单ID != value))
				{
					// The Changing hook runs before SendPropertyChanging so that an exception
					// thrown by the hook leaves the object untouched and unmarked.
					this.On单IDChanging(value);
					// Raised while the field still holds the old value; LINQ to SQL relies on this
					// order to capture the original values before the first change, so moving it
					// after the assignment would lose them.
					this.SendPropertyChanging();
					this._单ID = value;
					// The name passed here must match the property name exactly, since binding and
					// other PropertyChanged listeners use it to decide what to refresh.
					this.SendPropertyChanged("单ID");
					this.On单IDChanged();
				}
			}
		}
		
		/// <summary>
		/// Mapped as a non-Unicode VarChar(10) that cannot be NULL; the setter checks neither rule,
		/// so a longer string or a null only fails when changes are submitted to the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 资源编号
		{
			get
			{
				return this._资源编号;
			}
			set
			{
				// String != compares content, not references, so assigning an equal string built
				// elsewhere is a no-op, while null and the empty string count as different and do
				// trigger a change.
				if ((this._资源编号 != value))
				{
					this.On资源编号Changing(value);
					this.SendPropertyChanging();
					this._资源编号 = value;
					this.SendPropertyChanged("资源编号");
					this.On资源编号Changed();
				}
			}
		}
		
		/// <summary>
		/// Money columns keep four decimal places and a range of about plus or minus 922 trillion,
		/// narrower than System.Decimal, so a value outside either limit is only rejected or
		/// rounded by the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_需用量", DbType="Money")]
		public System.Nullable<decimal> 需用量
		{
			get
			{
				return this._需用量;
			}
			set
			{
				// The lifted != on nullable decimals treats two nulls as equal and null as
				// different from any number: null to null does nothing, null to 0 fires the
				// change, and 5.0 to 5.00 does nothing because decimal equality ignores trailing
				// zeros.
				if ((this._需用量 != value))
				{
					this.On需用量Changing(value);
					this.SendPropertyChanging();
					this._需用量 = value;
					this.SendPropertyChanged("需用量");
					this.On需用量Changed();
				}
			}
		}
		
		/// <summary>
		/// Same nullable Money mapping and setter sequence as 需用量; null in the column loads back as
		/// null here, not 0.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_库存量", DbType="Money")]
		public System.Nullable<decimal> 库存量
		{
			get
			{
				return this._库存量;
			}
			set
			{
				if ((this._库存量 != value))
				{
					this.On库存量Changing(value);
					this.SendPropertyChanging();
					this._库存量 = value;
					this.SendPropertyChanged("库存量");
					this.On库存量Changed();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(20) stores Unicode text of up to twenty characters; the limit is applied by the
		/// database, not by this setter.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_要求质量", DbType="NVarChar(20)")]
		public string 要求质量
		{
			get
			{
				return this._要求质量;
			}
			set
			{
				if ((this._要求质量 != value))
				{
					this.On要求质量Changing(value);
					this.SendPropertyChanging();
					this._要求质量 = value;
					this.SendPropertyChanged("要求质量");
					this.On要求质量Changed();
				}
			}
		}
		
		/// <summary>
		/// Maps to a nullable datetime column; besides the range limit, that column type stores
		/// time only to a few milliseconds, so a value with finer ticks may not read back exactly
		/// equal.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_要求时间", DbType="DateTime")]
		public System.Nullable<System.DateTime> 要求时间
		{
			get
			{
				return this._要求时间;
			}
			set
			{
				// Nullable DateTime comparison treats null and any date as different, and two
				// dates with identical ticks as equal, so re-assigning the same loaded value fires
				// nothing.
				if ((this._要求时间 != value))
				{
					this.On要求时间Changing(value);
					this.SendPropertyChanging();
					this._要求时间 = value;
					this.SendPropertyChanged("要求时间");
					this.On要求时间Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_送料地点", DbType="NVarChar(50)")]
		public string 送料地点
		{
			get
			{
				return this._送料地点;
			}
			set
			{
				if ((this._送料地点 != value))
				{
					this.On送料地点Changing(value);
					this.SendPropertyChanging();
					this._送料地点 = value;
					this.SendPropertyChanged("送料地点");
					this.On送料地点Changed();
				}
			}
		}
		
		/// <summary>
		/// Another Money quantity with the same behaviour: null means no value recorded, and only a
		/// real change in the number raises the events.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_采购量", DbType="Money")]
		public System.Nullable<decimal> 采购量
		{
			get
			{
				return this._采购量;
			}
			set
			{
				if ((this._采购量 != value))
				{
					this.On采购量Changing(value);
					this.SendPropertyChanging();
					this._采购量 = value;
					this.SendPropertyChanged("采购量");
					this.On采购量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_调拨量", DbType="Money")]
		public System.Nullable<decimal> 调拨量
		{
			get
			{
				return this._调拨量;
			}
			set
			{
				if ((this._调拨量 != value))
				{
					this.On调拨量Changing(value);
					this.SendPropertyChanging();
					this._调拨量 = value;
					this.SendPropertyChanged("调拨量");
					this.On调拨量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_甲供量", DbType="Money")]
		public System.Nullable<decimal> 甲供量
		{
			get
			{
				return this._甲供量;
			}
			set
			{
				if ((this._甲供量 != value))
				{
					this.On甲供量Changing(value);
					this.SendPropertyChanging();
					this._甲供量 = value;
					this.SendPropertyChanged("甲供量");
					this.On甲供量Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable Int column: null maps to SQL NULL and any int is accepted, with no check here
		/// that it refers to an existing row elsewhere.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方ID", DbType="Int")]
		public System.Nullable<int> 供方ID
		{
			get
			{
				return this._供方ID;
			}
			set
			{
				if ((this._供方ID != value))
				{
					this.On供方ID_Changing(value);
					this.SendPropertyChanging();
					this._供方ID = value;
					this.SendPropertyChanged("供方ID");
					this.On供方ID_Changed();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(50) text; an over-long note passes through this setter and only fails when the
		/// change reaches the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(50)")]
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
					this.On备注Changing(value);
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
					this.On备注Changed();
				}
			}
		}
		
		/// <summary>
		/// Each of these price columns is an independent Money value; nothing in this class relates
		/// one price to another.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_预算价", DbType="Money")]
		public System.Nullable<decimal> 预算价
		{
			get
			{
				return this._预算价;
			}
			set
			{
				if ((this._预算价 != value))
				{
					this.On预算价Changing(value);
					this.SendPropertyChanging();
					this._预算价 = value;
					this.SendPropertyChanged("预算价");
					this.On预算价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_市场价", DbType="Money")]
		public System.Nullable<decimal> 市场价
		{
			get
			{
				return this._市场价;
			}
			set
			{
				if ((this._市场价 != value))
				{
					this.On市场价Changing(value);
					this.SendPropertyChanging();
					this._市场价 = value;
					this.SendPropertyChanged("市场价");
					this.On市场价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_采购价", DbType="Money")]
		public System.Nullable<decimal> 采购价
		{
			get
			{
				return this._采购价;
			}
			set
			{
				if ((this._采购价 != value))
				{
					this.On采购价Changing(value);
					this.SendPropertyChanging();
					this._采购价 = value;
					this.SendPropertyChanged("采购价");
					this.On采购价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开累数量", DbType="Money")]
		public System.Nullable<decimal> 开累数量
		{
			get
			{
				return this._开累数量;
			}
			set
			{
				if ((this._开累数量 != value))
				{
					this.On开累数量Changing(value);
					this.SendPropertyChanging();
					this._开累数量 = value;
					this.SendPropertyChanged("开累数量");
					this.On开累数量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_入库总量", DbType="Money")]
		public System.Nullable<decimal> 入库总量
		{
			get
			{
				return this._入库总量;
			}
			set
			{
				if ((this._入库总量 != value))
				{
					this.On入库总量Changing(value);
					this.SendPropertyChanging();
					this._入库总量 = value;
					this.SendPropertyChanged("入库总量");
					this.On入库总量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供应余量", DbType="Money")]
		public System.Nullable<decimal> 供应余量
		{
			get
			{
				return this._供应余量;
			}
			set
			{
				if ((this._供应余量 != value))
				{
					this.On供应余量Changing(value);
					this.SendPropertyChanging();
					this._供应余量 = value;
					this.SendPropertyChanged("供应余量");
					this.On供应余量Changed();
				}
			}
		}
		
		/// <summary>
		/// 单价 and 合价 are stored side by side, but no code in this class multiplies or checks one
		/// against the other, so keeping them consistent is up to the code that sets them.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.On单价Changing(value);
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
					this.On单价Changed();
				}
			}
		}
		
		/// <summary>
		/// Setting 合价 does not touch 单价 or any quantity; each setter changes exactly one field and
		/// raises events for that one property only.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.On合价Changing(value);
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
					this.On合价Changed();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(80) holds up to eighty Unicode characters; the setter neither trims nor
		/// truncates, so the caller must keep within the limit.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称与规格", DbType="NVarChar(80)")]
		public string 名称与规格
		{
			get
			{
				return this._名称与规格;
			}
			set
			{
				if ((this._名称与规格 != value))
				{
					this.On名称与规格Changing(value);
					this.SendPropertyChanging();
					this._名称与规格 = value;
					this.SendPropertyChanged("名称与规格");
					this.On名称与规格Changed();
				}
			}
		}
		
		/// <summary>
		/// Only six characters fit in this NVarChar(6) column, which makes it one of the tighter
		/// limits on the table.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位", DbType="NVarChar(6)")]
		public string 单位
		{
			get
			{
				return this._单位;
			}
			set
			{
				if ((this._单位 != value))
				{
					this.On单位Changing(value);
					this.SendPropertyChanging();
					this._单位 = value;
					this.SendPropertyChanged("单位");
					this.On单位Changed();
				}
			}
		}
		
		/// <summary>
		/// Money quantity with the usual setter; a change to it does not update 降低量 or any other
		/// derived-looking column in this class.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际量", DbType="Money")]
		public System.Nullable<decimal> 实际量
		{
			get
			{
				return this._实际量;
			}
			set
			{
				if ((this._实际量 != value))
				{
					this.On实际量Changing(value);
					this.SendPropertyChanging();
					this._实际量 = value;
					this.SendPropertyChanged("实际量");
					this.On实际量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_降低量", DbType="Money")]
		public System.Nullable<decimal> 降低量
		{
			get
			{
				return this._降低量;
			}
			set
			{
				if ((this._降低量 != value))
				{
					this.On降低量Changing(value);
					this.SendPropertyChanging();
					this._降低量 = value;
					this.SendPropertyChanged("降低量");
					this.On降低量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际合价", DbType="Money")]
		public System.Nullable<decimal> 实际合价
		{
			get
			{
				return this._实际合价;
			}
			set
			{
				if ((this._实际合价 != value))
				{
					this.On实际合价Changing(value);
					this.SendPropertyChanging();
					this._实际合价 = value;
					this.SendPropertyChanged("实际合价");
					this.On实际合价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_降低额", DbType="Money")]
		public System.Nullable<decimal> 降低额
		{
			get
			{
				return this._降低额;
			}
			set
			{
				if ((this._降低额 != value))
				{
					this.On降低额Changing(value);
					this.SendPropertyChanging();
					this._降低额 = value;
					this.SendPropertyChanged("降低额");
					this.On降低额Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable int like 供方ID; its change hooks are spelled On设备ID_Changing and On设备ID_Changed.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备ID", DbType="Int")]
		public System.Nullable<int> 设备ID
		{
			get
			{
				return this._设备ID;
			}
			set
			{
				if ((this._设备ID != value))
				{
					this.On设备ID_Changing(value);
					this.SendPropertyChanging();
					this._设备ID = value;
					this.SendPropertyChanged("设备ID");
					this.On设备ID_Changed();
				}
			}
		}
		
		/// <summary>
		/// VarChar, unlike the NVarChar columns around it, is non-Unicode, so characters outside
		/// the database's code page may not survive a round trip.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备编号", DbType="VarChar(20)")]
		public string 设备编号
		{
			get
			{
				return this._设备编号;
			}
			set
			{
				if ((this._设备编号 != value))
				{
					this.On设备编号Changing(value);
					this.SendPropertyChanging();
					this._设备编号 = value;
					this.SendPropertyChanged("设备编号");
					this.On设备编号Changed();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(80), so unlike 设备编号 it keeps any Unicode text up to eighty characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备名称", DbType="NVarChar(80)")]
		public string 设备名称
		{
			get
			{
				return this._设备名称;
			}
			set
			{
				if ((this._设备名称 != value))
				{
					this.On设备名称Changing(value);
					this.SendPropertyChanging();
					this._设备名称 = value;
					this.SendPropertyChanged("设备名称");
					this.On设备名称Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位名称", DbType="NVarChar(20)")]
		public string 部位名称
		{
			get
			{
				return this._部位名称;
			}
			set
			{
				if ((this._部位名称 != value))
				{
					this.On部位名称Changing(value);
					this.SendPropertyChanging();
					this._部位名称 = value;
					this.SendPropertyChanged("部位名称");
					this.On部位名称Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_用途说明", DbType="NVarChar(50)")]
		public string 用途说明
		{
			get
			{
				return this._用途说明;
			}
			set
			{
				if ((this._用途说明 != value))
				{
					this.On用途说明Changing(value);
					this.SendPropertyChanging();
					this._用途说明 = value;
					this.SendPropertyChanged("用途说明");
					this.On用途说明Changed();
				}
			}
		}
		
		/// <summary>
		/// Money value set independently of 需用量 and the other quantities; no comparison between
		/// them happens in this class.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_审定量", DbType="Money")]
		public System.Nullable<decimal> 审定量
		{
			get
			{
				return this._审定量;
			}
			set
			{
				if ((this._审定量 != value))
				{
					this.On审定量Changing(value);
					this.SendPropertyChanging();
					this._审定量 = value;
					this.SendPropertyChanged("审定量");
					this.On审定量Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable int with the underscore hook spelling; null maps to SQL NULL.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_职员ID", DbType="Int")]
		public System.Nullable<int> 职员ID
		{
			get
			{
				return this._职员ID;
			}
			set
			{
				if ((this._职员ID != value))
				{
					this.On职员ID_Changing(value);
					this.SendPropertyChanging();
					this._职员ID = value;
					this.SendPropertyChanged("职员ID");
					this.On职员ID_Changed();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(4) allows only four characters, so any longer text given here fails when
		/// submitted rather than when set.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_使用人", DbType="NVarChar(4)")]
		public string 使用人
		{
			get
			{
				return this._使用人;
			}
			set
			{
				if ((this._使用人 != value))
				{
					this.On使用人Changing(value);
					this.SendPropertyChanging();
					this._使用人 = value;
					this.SendPropertyChanged("使用人");
					this.On使用人Changed();
				}
			}
		}
		
		/// <summary>
		/// Both this and 施工用量 are independent nullable Money values with the standard setter
		/// sequence.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程用量", DbType="Money")]
		public System.Nullable<decimal> 工程用量
		{
			get
			{
				return this._工程用量;
			}
			set
			{
				if ((this._工程用量 != value))
				{
					this.On工程用量Changing(value);
					this.SendPropertyChanging();
					this._工程用量 = value;
					this.SendPropertyChanged("工程用量");
					this.On工程用量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_施工用量", DbType="Money")]
		public System.Nullable<decimal> 施工用量
		{
			get
			{
				return this._施工用量;
			}
			set
			{
				if ((this._施工用量 != value))
				{
					this.On施工用量Changing(value);
					this.SendPropertyChanging();
					this._施工用量 = value;
					this.SendPropertyChanged("施工用量");
					this.On施工用量Changed();
				}
			}
		}
		
		/// <summary>
		/// Filled by the database as an IDENTITY column: because it is marked IsDbGenerated, LINQ
		/// to SQL leaves it out of INSERT statements, and AutoSync.Always makes it read the stored
		/// value back into this property after inserts and updates.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
		public int ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				// The setter still works and raises events, but a value assigned before an insert
				// is not sent and is overwritten by the generated one read back afterwards.
				if ((this._ID != value))
				{
					this.OnIDChanging(value);
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
					this.OnIDChanged();
				}
			}
		}
		
		/// <summary>
		/// Second key column alongside 单ID; together they must be unique per row, and LINQ to SQL
		/// refuses to submit a change to either on an object it is already tracking.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				// Plain short comparison, so setting 序号 to its current value, including the
				// default 0 on a new object, raises nothing.
				if ((this._序号 != value))
				{
					this.On序号Changing(value);
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
					this.On序号Changed();
				}
			}
		}
		
		/// <summary>
		/// Money quantity with the standard setter; nothing here adds it into 入库总量 or subtracts it
		/// from 待入量.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_入库量", DbType="Money")]
		public System.Nullable<decimal> 入库量
		{
			get
			{
				return this._入库量;
			}
			set
			{
				if ((this._入库量 != value))
				{
					this.On入库量Changing(value);
					this.SendPropertyChanging();
					this._入库量 = value;
					this.SendPropertyChanged("入库量");
					this.On入库量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待入量", DbType="Money")]
		public System.Nullable<decimal> 待入量
		{
			get
			{
				return this._待入量;
			}
			set
			{
				if ((this._待入量 != value))
				{
					this.On待入量Changing(value);
					this.SendPropertyChanging();
					this._待入量 = value;
					this.SendPropertyChanged("待入量");
					this.On待入量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_月目标量", DbType="Money")]
		public System.Nullable<decimal> 月目标量
		{
			get
			{
				return this._月目标量;
			}
			set
			{
				if ((this._月目标量 != value))
				{
					this.On月目标量Changing(value);
					this.SendPropertyChanging();
					this._月目标量 = value;
					this.SendPropertyChanged("月目标量");
					this.On月目标量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_目标数量", DbType="Money")]
		public System.Nullable<decimal> 目标数量
		{
			get
			{
				return this._目标数量;
			}
			set
			{
				if ((this._目标数量 != value))
				{
					this.On目标数量Changing(value);
					this.SendPropertyChanging();
					this._目标数量 = value;
					this.SendPropertyChanged("目标数量");
					this.On目标数量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_中标数量", DbType="Money")]
		public System.Nullable<decimal> 中标数量
		{
			get
			{
				return this._中标数量;
			}
			set
			{
				if ((this._中标数量 != value))
				{
					this.On中标数量Changing(value);
					this.SendPropertyChanging();
					this._中标数量 = value;
					this.SendPropertyChanged("中标数量");
					this.On中标数量Changed();
				}
			}
		}
		
		/// <summary>
		/// VarChar(10), non-Unicode and limited to ten characters, the same mapping as 资源编号 but
		/// nullable here.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_入库单号", DbType="VarChar(10)")]
		public string 入库单号
		{
			get
			{
				return this._入库单号;
			}
			set
			{
				if ((this._入库单号 != value))
				{
					this.On入库单号Changing(value);
					this.SendPropertyChanging();
					this._入库单号 = value;
					this.SendPropertyChanged("入库单号");
					this.On入库单号Changed();
				}
			}
		}
		
		/// <summary>
		/// NOT NULL int mapped to a non-nullable property, so a new object carries 0 here until
		/// set, and 0 is what gets inserted if nobody assigns it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源ID", DbType="Int NOT NULL")]
		public int 资源ID
		{
			get
			{
				return this._资源ID;
			}
			set
			{
				if ((this._资源ID != value))
				{
					this.On资源ID_Changing(value);
					this.SendPropertyChanging();
					this._资源ID = value;
					this.SendPropertyChanged("资源ID");
					this.On资源ID_Changed();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(24) text; it is a separate column from 供方ID and is not filled in from it by
		/// this class.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
		public string 供方名称
		{
			get
			{
				return this._供方名称;
			}
			set
			{
				if ((this._供方名称 != value))
				{
					this.On供方名称Changing(value);
					this.SendPropertyChanging();
					this._供方名称 = value;
					this.SendPropertyChanged("供方名称");
					this.On供方名称Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_返库量", DbType="Money")]
		public System.Nullable<decimal> 返库量
		{
			get
			{
				return this._返库量;
			}
			set
			{
				if ((this._返库量 != value))
				{
					this.On返库量Changing(value);
					this.SendPropertyChanging();
					this._返库量 = value;
					this.SendPropertyChanged("返库量");
					this.On返库量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_技术标准", DbType="NVarChar(20)")]
		public string 技术标准
		{
			get
			{
				return this._技术标准;
			}
			set
			{
				if ((this._技术标准 != value))
				{
					this.On技术标准Changing(value);
					this.SendPropertyChanging();
					this._技术标准 = value;
					this.SendPropertyChanged("技术标准");
					this.On技术标准Changed();
				}
			}
		}
		
		/// <summary>
		/// Stored as Money, which keeps four decimal places, so a proportion such as 0.03125 cannot
		/// be held exactly once it has been saved.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_损耗比例", DbType="Money")]
		public System.Nullable<decimal> 损耗比例
		{
			get
			{
				return this._损耗比例;
			}
			set
			{
				if ((this._损耗比例 != value))
				{
					this.On损耗比例Changing(value);
					this.SendPropertyChanging();
					this._损耗比例 = value;
					this.SendPropertyChanged("损耗比例");
					this.On损耗比例Changed();
				}
			}
		}
		
		/// <summary>
		/// Another NVarChar(4) column, so only four characters fit.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_采购员", DbType="NVarChar(4)")]
		public string 采购员
		{
			get
			{
				return this._采购员;
			}
			set
			{
				if ((this._采购员 != value))
				{
					this.On采购员Changing(value);
					this.SendPropertyChanging();
					this._采购员 = value;
					this.SendPropertyChanged("采购员");
					this.On采购员Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable Int column; its hooks are spelled Onbi_Changing and Onbi_Changed.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_bi", DbType="Int")]
		public System.Nullable<int> bi
		{
			get
			{
				return this._bi;
			}
			set
			{
				if ((this._bi != value))
				{
					this.Onbi_Changing(value);
					this.SendPropertyChanging();
					this._bi = value;
					this.SendPropertyChanged("bi");
					this.Onbi_Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_中标单价", DbType="Money")]
		public System.Nullable<decimal> 中标单价
		{
			get
			{
				return this._中标单价;
			}
			set
			{
				if ((this._中标单价 != value))
				{
					this.On中标单价Changing(value);
					this.SendPropertyChanging();
					this._中标单价 = value;
					this.SendPropertyChanged("中标单价");
					this.On中标单价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_目标单价", DbType="Money")]
		public System.Nullable<decimal> 目标单价
		{
			get
			{
				return this._目标单价;
			}
			set
			{
				if ((this._目标单价 != value))
				{
					this.On目标单价Changing(value);
					this.SendPropertyChanging();
					this._目标单价 = value;
					this.SendPropertyChanged("目标单价");
					this.On目标单价Changed();
				}
			}
		}
		
		/// <summary>
		/// TinyInt maps to byte, so the type itself keeps any non-null value within 0 to 255.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_选序", DbType="TinyInt")]
		public System.Nullable<byte> 选序
		{
			get
			{
				return this._选序;
			}
			set
			{
				// Nullable byte comparison: null to 0 is a change and fires events, 0 to 0 is not.
				if ((this._选序 != value))
				{
					this.On选序Changing(value);
					this.SendPropertyChanging();
					this._选序 = value;
					this.SendPropertyChanged("选序");
					this.On选序Changed();
				}
			}
		}
		
		/// <summary>
		/// First numbered price column; like the other eight, it is a separate nullable Money value
		/// with no link to 单价 or to its paired 合价1 inside this class.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价1", DbType="Money")]
		public System.Nullable<decimal> 单价1
		{
			get
			{
				return this._单价1;
			}
			set
			{
				if ((this._单价1 != value))
				{
					this.On单价1Changing(value);
					this.SendPropertyChanging();
					this._单价1 = value;
					this.SendPropertyChanged("单价1");
					this.On单价1Changed();
				}
			}
		}
		
		/// <summary>
		/// Paired by number with 单价1 and 品牌1; assigning it changes only this field.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价1", DbType="Money")]
		public System.Nullable<decimal> 合价1
		{
			get
			{
				return this._合价1;
			}
			set
			{
				if ((this._合价1 != value))
				{
					this.On合价1Changing(value);
					this.SendPropertyChanging();
					this._合价1 = value;
					this.SendPropertyChanged("合价1");
					this.On合价1Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价2", DbType="Money")]
		public System.Nullable<decimal> 单价2
		{
			get
			{
				return this._单价2;
			}
			set
			{
				if ((this._单价2 != value))
				{
					this.On单价2Changing(value);
					this.SendPropertyChanging();
					this._单价2 = value;
					this.SendPropertyChanged("单价2");
					this.On单价2Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价2", DbType="Money")]
		public System.Nullable<decimal> 合价2
		{
			get
			{
				return this._合价2;
			}
			set
			{
				if ((this._合价2 != value))
				{
					this.On合价2Changing(value);
					this.SendPropertyChanging();
					this._合价2 = value;
					this.SendPropertyChanged("合价2");
					this.On合价2Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价3", DbType="Money")]
		public System.Nullable<decimal> 单价3
		{
			get
			{
				return this._单价3;
			}
			set
			{
				if ((this._单价3 != value))
				{
					this.On单价3Changing(value);
					this.SendPropertyChanging();
					this._单价3 = value;
					this.SendPropertyChanged("单价3");
					this.On单价3Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价3", DbType="Money")]
		public System.Nullable<decimal> 合价3
		{
			get
			{
				return this._合价3;
			}
			set
			{
				if ((this._合价3 != value))
				{
					this.On合价3Changing(value);
					this.SendPropertyChanging();
					this._合价3 = value;
					this.SendPropertyChanged("合价3");
					this.On合价3Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价4", DbType="Money")]
		public System.Nullable<decimal> 单价4
		{
			get
			{
				return this._单价4;
			}
			set
			{
				if ((this._单价4 != value))
				{
					this.On单价4Changing(value);
					this.SendPropertyChanging();
					this._单价4 = value;
					this.SendPropertyChanged("单价4");
					this.On单价4Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价4", DbType="Money")]
		public System.Nullable<decimal> 合价4
		{
			get
			{
				return this._合价4;
			}
			set
			{
				if ((this._合价4 != value))
				{
					this.On合价4Changing(value);
					this.SendPropertyChanging();
					this._合价4 = value;
					this.SendPropertyChanged("合价4");
					this.On合价4Changed();
				}
			}
		}
		
		/// <summary>
		/// Same pattern as the other numbered prices; the nine pairs differ only in their column
		/// names.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价5", DbType="Money")]
		public System.Nullable<decimal> 单价5
		{
			get
			{
				return this._单价5;
			}
			set
			{
				if ((this._单价5 != value))
				{
					this.On单价5Changing(value);
					this.SendPropertyChanging();
					this._单价5 = value;
					this.SendPropertyChanged("单价5");
					this.On单价5Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价5", DbType="Money")]
		public System.Nullable<decimal> 合价5
		{
			get
			{
				return this._合价5;
			}
			set
			{
				if ((this._合价5 != value))
				{
					this.On合价5Changing(value);
					this.SendPropertyChanging();
					this._合价5 = value;
					this.SendPropertyChanged("合价5");
					this.On合价5Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价6", DbType="Money")]
		public System.Nullable<decimal> 单价6
		{
			get
			{
				return this._单价6;
			}
			set
			{
				if ((this._单价6 != value))
				{
					this.On单价6Changing(value);
					this.SendPropertyChanging();
					this._单价6 = value;
					this.SendPropertyChanged("单价6");
					this.On单价6Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价6", DbType="Money")]
		public System.Nullable<decimal> 合价6
		{
			get
			{
				return this._合价6;
			}
			set
			{
				if ((this._合价6 != value))
				{
					this.On合价6Changing(value);
					this.SendPropertyChanging();
					this._合价6 = value;
					this.SendPropertyChanged("合价6");
					this.On合价6Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价7", DbType="Money")]
		public System.Nullable<decimal> 单价7
		{
			get
			{
				return this._单价7;
			}
			set
			{
				if ((this._单价7 != value))
				{
					this.On单价7Changing(value);
					this.SendPropertyChanging();
					this._单价7 = value;
					this.SendPropertyChanged("单价7");
					this.On单价7Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价7", DbType="Money")]
		public System.Nullable<decimal> 合价7
		{
			get
			{
				return this._合价7;
			}
			set
			{
				if ((this._合价7 != value))
				{
					this.On合价7Changing(value);
					this.SendPropertyChanging();
					this._合价7 = value;
					this.SendPropertyChanged("合价7");
					this.On合价7Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价8", DbType="Money")]
		public System.Nullable<decimal> 单价8
		{
			get
			{
				return this._单价8;
			}
			set
			{
				if ((this._单价8 != value))
				{
					this.On单价8Changing(value);
					this.SendPropertyChanging();
					this._单价8 = value;
					this.SendPropertyChanged("单价8");
					this.On单价8Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价8", DbType="Money")]
		public System.Nullable<decimal> 合价8
		{
			get
			{
				return this._合价8;
			}
			set
			{
				if ((this._合价8 != value))
				{
					this.On合价8Changing(value);
					this.SendPropertyChanging();
					this._合价8 = value;
					this.SendPropertyChanged("合价8");
					this.On合价8Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable int with the underscore hook spelling On询价单ID_Changing.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_询价单ID", DbType="Int")]
		public System.Nullable<int> 询价单ID
		{
			get
			{
				return this._询价单ID;
			}
			set
			{
				if ((this._询价单ID != value))
				{
					this.On询价单ID_Changing(value);
					this.SendPropertyChanging();
					this._询价单ID = value;
					this.SendPropertyChanged("询价单ID");
					this.On询价单ID_Changed();
				}
			}
		}
		
		/// <summary>
		/// Although it counts days, this is a Money column, so fractional values up to four decimal
		/// places are accepted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划租天", DbType="Money")]
		public System.Nullable<decimal> 计划租天
		{
			get
			{
				return this._计划租天;
			}
			set
			{
				if ((this._计划租天 != value))
				{
					this.On计划租天Changing(value);
					this.SendPropertyChanging();
					this._计划租天 = value;
					this.SendPropertyChanged("计划租天");
					this.On计划租天Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_目标租天", DbType="Money")]
		public System.Nullable<decimal> 目标租天
		{
			get
			{
				return this._目标租天;
			}
			set
			{
				if ((this._目标租天 != value))
				{
					this.On目标租天Changing(value);
					this.SendPropertyChanging();
					this._目标租天 = value;
					this.SendPropertyChanged("目标租天");
					this.On目标租天Changed();
				}
			}
		}
		
		/// <summary>
		/// Money value stored as given; nothing here computes it as a minimum of 单价1 to 单价9.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_最低单价", DbType="Money")]
		public System.Nullable<decimal> 最低单价
		{
			get
			{
				return this._最低单价;
			}
			set
			{
				if ((this._最低单价 != value))
				{
					this.On最低单价Changing(value);
					this.SendPropertyChanging();
					this._最低单价 = value;
					this.SendPropertyChanged("最低单价");
					this.On最低单价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_目标合价", DbType="Money")]
		public System.Nullable<decimal> 目标合价
		{
			get
			{
				return this._目标合价;
			}
			set
			{
				if ((this._目标合价 != value))
				{
					this.On目标合价Changing(value);
					this.SendPropertyChanging();
					this._目标合价 = value;
					this.SendPropertyChanged("目标合价");
					this.On目标合价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_中标合价", DbType="Money")]
		public System.Nullable<decimal> 中标合价
		{
			get
			{
				return this._中标合价;
			}
			set
			{
				if ((this._中标合价 != value))
				{
					this.On中标合价Changing(value);
					this.SendPropertyChanging();
					this._中标合价 = value;
					this.SendPropertyChanged("中标合价");
					this.On中标合价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开累单价", DbType="Money")]
		public System.Nullable<decimal> 开累单价
		{
			get
			{
				return this._开累单价;
			}
			set
			{
				if ((this._开累单价 != value))
				{
					this.On开累单价Changing(value);
					this.SendPropertyChanging();
					this._开累单价 = value;
					this.SendPropertyChanged("开累单价");
					this.On开累单价Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开累合价", DbType="Money")]
		public System.Nullable<decimal> 开累合价
		{
			get
			{
				return this._开累合价;
			}
			set
			{
				if ((this._开累合价 != value))
				{
					this.On开累合价Changing(value);
					this.SendPropertyChanging();
					this._开累合价 = value;
					this.SendPropertyChanged("开累合价");
					this.On开累合价Changed();
				}
			}
		}
		
		/// <summary>
		/// Bit column mapped to bool?, so the database's NULL, 0 and 1 load as null, false and
		/// true.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_量超", DbType="Bit")]
		public System.Nullable<bool> 量超
		{
			get
			{
				return this._量超;
			}
			set
			{
				// Nullable bool comparison treats null and false as different, so changing a flag
				// from null to false fires the events and marks the row changed.
				if ((this._量超 != value))
				{
					this.On量超Changing(value);
					this.SendPropertyChanging();
					this._量超 = value;
					this.SendPropertyChanged("量超");
					this.On量超Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单超", DbType="Bit")]
		public System.Nullable<bool> 单超
		{
			get
			{
				return this._单超;
			}
			set
			{
				if ((this._单超 != value))
				{
					this.On单超Changing(value);
					this.SendPropertyChanging();
					this._单超 = value;
					this.SendPropertyChanged("单超");
					this.On单超Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_价超", DbType="Bit")]
		public System.Nullable<bool> 价超
		{
			get
			{
				return this._价超;
			}
			set
			{
				if ((this._价超 != value))
				{
					this.On价超Changing(value);
					this.SendPropertyChanging();
					this._价超 = value;
					this.SendPropertyChanged("价超");
					this.On价超Changed();
				}
			}
		}
		
		/// <summary>
		/// The ninth price pair sits after the flags here, but LINQ to SQL matches properties to
		/// columns by name, so where the pair appears in the class does not matter.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价9", DbType="Money")]
		public System.Nullable<decimal> 单价9
		{
			get
			{
				return this._单价9;
			}
			set
			{
				if ((this._单价9 != value))
				{
					this.On单价9Changing(value);
					this.SendPropertyChanging();
					this._单价9 = value;
					this.SendPropertyChanged("单价9");
					this.On单价9Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价9", DbType="Money")]
		public System.Nullable<decimal> 合价9
		{
			get
			{
				return this._合价9;
			}
			set
			{
				if ((this._合价9 != value))
				{
					this.On合价9Changing(value);
					this.SendPropertyChanging();
					this._合价9 = value;
					this.SendPropertyChanged("合价9");
					this.On合价9Changed();
				}
			}
		}
		
		/// <summary>
		/// First brand column; NVarChar(4), so at most four characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌1", DbType="NVarChar(4)")]
		public string 品牌1
		{
			get
			{
				return this._品牌1;
			}
			set
			{
				if ((this._品牌1 != value))
				{
					this.On品牌1Changing(value);
					this.SendPropertyChanging();
					this._品牌1 = value;
					this.SendPropertyChanged("品牌1");
					this.On品牌1Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌2", DbType="NVarChar(4)")]
		public string 品牌2
		{
			get
			{
				return this._品牌2;
			}
			set
			{
				if ((this._品牌2 != value))
				{
					this.On品牌2Changing(value);
					this.SendPropertyChanging();
					this._品牌2 = value;
					this.SendPropertyChanged("品牌2");
					this.On品牌2Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌3", DbType="NVarChar(4)")]
		public string 品牌3
		{
			get
			{
				return this._品牌3;
			}
			set
			{
				if ((this._品牌3 != value))
				{
					this.On品牌3Changing(value);
					this.SendPropertyChanging();
					this._品牌3 = value;
					this.SendPropertyChanged("品牌3");
					this.On品牌3Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌4", DbType="NVarChar(4)")]
		public string 品牌4
		{
			get
			{
				return this._品牌4;
			}
			set
			{
				if ((this._品牌4 != value))
				{
					this.On品牌4Changing(value);
					this.SendPropertyChanging();
					this._品牌4 = value;
					this.SendPropertyChanged("品牌4");
					this.On品牌4Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌5", DbType="NVarChar(4)")]
		public string 品牌5
		{
			get
			{
				return this._品牌5;
			}
			set
			{
				if ((this._品牌5 != value))
				{
					this.On品牌5Changing(value);
					this.SendPropertyChanging();
					this._品牌5 = value;
					this.SendPropertyChanged("品牌5");
					this.On品牌5Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌6", DbType="NVarChar(4)")]
		public string 品牌6
		{
			get
			{
				return this._品牌6;
			}
			set
			{
				if ((this._品牌6 != value))
				{
					this.On品牌6Changing(value);
					this.SendPropertyChanging();
					this._品牌6 = value;
					this.SendPropertyChanged("品牌6");
					this.On品牌6Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌7", DbType="NVarChar(4)")]
		public string 品牌7
		{
			get
			{
				return this._品牌7;
			}
			set
			{
				if ((this._品牌7 != value))
				{
					this.On品牌7Changing(value);
					this.SendPropertyChanging();
					this._品牌7 = value;
					this.SendPropertyChanged("品牌7");
					this.On品牌7Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌8", DbType="NVarChar(4)")]
		public string 品牌8
		{
			get
			{
				return this._品牌8;
			}
			set
			{
				if ((this._品牌8 != value))
				{
					this.On品牌8Changing(value);
					this.SendPropertyChanging();
					this._品牌8 = value;
					this.SendPropertyChanged("品牌8");
					this.On品牌8Changed();
				}
			}
		}
		
		/// <summary>
		/// Last mapped property; a new column needs its own field, a pair of partial hooks and a
		/// property with the same five-step setter to be tracked the same way.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_品牌9", DbType="NVarChar(4)")]
		public string 品牌9
		{
			get
			{
				return this._品牌9;
			}
			set
			{
				if ((this._品牌9 != value))
				{
					this.On品牌9Changing(value);
					this.SendPropertyChanging();
					this._品牌9 = value;
					this.SendPropertyChanged("品牌9");
					this.On品牌9Changed();
				}
			}
		}
		
		/// <summary>
		/// Raised with the shared empty-name args before each real change; LINQ to SQL subscribes
		/// through INotifyPropertyChanging to learn that the object is about to change.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after each real change with the property's name, which is what data binding and
		/// other listeners use.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual so a derived class can change how the before-change notice is raised; every
		/// setter calls this exactly once per real change.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			// With no subscribers the event field is null, so the check avoids a null reference
			// when no context or listener is attached.
			if ((this.PropertyChanging != null))
			{
				// Always passes the same static args object, so no property name reaches the
				// listener.
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Virtual like SendPropertyChanging; the caller supplies the property name as a literal
		/// string.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			// Skips the notice entirely when nobody has subscribed.
			if ((this.PropertyChanged != null))
			{
				// Builds a fresh args object on every call because each carries a different
				// property name, unlike the shared one used before the change.
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
#pragma warning restore 1591
