/*
 * Maps one row of the database table dbo.收款单 to a LINQ to SQL entity with one property per column,
 * where each property's ColumnAttribute names its backing field, SQL type and key role. Writes go
 * through a setter that does nothing if the value is unchanged; otherwise it calls a partial
 * Changing hook, raises PropertyChanging, stores the value, raises PropertyChanged with the
 * column's name, and then calls a partial Changed hook. The DataContext uses PropertyChanging to
 * start tracking an entity before its first edit, so the next SubmitChanges can send an UPDATE.
 * The row is identified by the composite key gz plus 编号, and ID is filled in by the database.
 */
namespace Emp.Models {
	using System;
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.收款单")]
	public partial class 收款单 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared instance serves every PropertyChanging event, so its property name is always
		/// the empty string. Listeners learn that some column is about to change but not which one,
		/// and no new object is created per write.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Holds the database-generated identity value, which is 0 on a new instance until an
		/// insert reads the real value back.
		/// </summary>
		private int _ID;
		
		/// <summary>
		/// Starts as DateTime.MinValue, which lies far outside the range a SmallDateTime column can
		/// store. A new record must have 日期 set before insert, or the database will reject the
		/// value.
		/// </summary>
		private System.DateTime _日期;
		
		/// <summary>
		/// First part of the composite primary key; together with _编号 it decides which row an
		/// update or delete affects.
		/// </summary>
		private short _gz;
		
		/// <summary>
		/// Second part of the primary key; it stays null on a new instance until assigned, although
		/// the column is declared NOT NULL.
		/// </summary>
		private string _编号;
		
		/// <summary>
		/// Every Nullable field starts as null, which maps to SQL NULL, not to zero, when the row
		/// is inserted.
		/// </summary>
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _税率;
		
		private System.Nullable<decimal> _税额;
		
		private System.Nullable<decimal> _合价;
		
		private System.Nullable<decimal> _自开工;
		
		private string _摘要;
		
		private System.Nullable<int> _合同ID;
		
		private string _合同编号;
		
		private System.Nullable<int> _ti;
		
		private string _客户名称;
		
		private string _联系人;
		
		private string _联系人手机;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程名称;
		
		private System.Nullable<int> _bi;
		
		private string _部位ID;
		
		private string _部位名称;
		
		private System.Nullable<int> _发票ID;
		
		private string _发票编号;
		
		private System.Nullable<int> _凭证ID;
		
		private string _凭证编号;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private System.Nullable<bool> _发出;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private System.Nullable<bool> _显示;
		
		/// <summary>
		/// Non-nullable like _gz but not part of the key, so a new record sends 0 for this column
		/// unless it is assigned first.
		/// </summary>
		private short _zi;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<decimal> _扣款;
		
		private System.Nullable<decimal> _管率1;
		
		private System.Nullable<decimal> _管费1;
		
		private System.Nullable<decimal> _管率2;
		
		private System.Nullable<decimal> _管费2;

		private System.Nullable<decimal> _可用;

		private System.Nullable<decimal> _发票金额;
		
		private System.Nullable<decimal> _发票税额;
		
		private string _扣款基数;
		
		private System.Nullable<System.DateTime> _发票日期;
		
		private System.Nullable<bool> _生效;
		
		private System.Nullable<byte> _ZDJB;
		
		private System.Nullable<decimal> _抵扣税款;
		
		private System.Nullable<bool> _zzs;
		
		private System.Nullable<decimal> _附加税率;
		
		private System.Nullable<decimal> _附加税;
		
		/// <summary>
		/// A partial method with no body anywhere is removed by the C# compiler together with every
		/// call to it. These hooks cost nothing unless another part of this partial class
		/// implements them.
		/// </summary>
		partial void OnCreated();
		/// <summary>
		/// Each column has a Changing hook that receives the proposed value while the old one is
		/// still in the field, and a Changed hook that runs after the store. A Changing hook that
		/// throws stops the write before any event fires.
		/// </summary>
		partial void OnIDChanging(int value);
		partial void OnIDChanged();
		partial void On日期Changing(System.DateTime value);
		partial void On日期Changed();
		partial void OngzChanging(short value);
		partial void OngzChanged();
		partial void On编号Changing(string value);
		partial void On编号Changed();
		partial void On单价Changing(System.Nullable<decimal> value);
		partial void On单价Changed();
		partial void On数量Changing(System.Nullable<decimal> value);
		partial void On数量Changed();
		partial void On金额Changing(System.Nullable<decimal> value);
		partial void On金额Changed();
		partial void On税率Changing(System.Nullable<decimal> value);
		partial void On税率Changed();
		partial void On税额Changing(System.Nullable<decimal> value);
		partial void On税额Changed();
		partial void On合价Changing(System.Nullable<decimal> value);
		partial void On合价Changed();
		partial void On自开工Changing(System.Nullable<decimal> value);
		partial void On自开工Changed();
		partial void On摘要Changing(string value);
		partial void On摘要Changed();
		partial void On合同IDChanging(System.Nullable<int> value);
		partial void On合同IDChanged();
		partial void On合同编号Changing(string value);
		partial void On合同编号Changed();
		partial void OntiChanging(System.Nullable<int> value);
		partial void OntiChanged();
		partial void On客户名称Changing(string value);
		partial void On客户名称Changed();
		partial void On联系人Changing(string value);
		partial void On联系人Changed();
		partial void On联系人手机Changing(string value);
		partial void On联系人手机Changed();
		partial void On工程IDChanging(System.Nullable<int> value);
		partial void On工程IDChanged();
		partial void On工程名称Changing(string value);
		partial void On工程名称Changed();
		partial void OnbiChanging(System.Nullable<int> value);
		partial void OnbiChanged();
		partial void On部位IDChanging(string value);
		partial void On部位IDChanged();
		partial void On部位名称Changing(string value);
		partial void On部位名称Changed();
		partial void On发票IDChanging(System.Nullable<int> value);
		partial void On发票IDChanged();
		partial void On发票编号Changing(string value);
		partial void On发票编号Changed();
		partial void On凭证IDChanging(System.Nullable<int> value);
		partial void On凭证IDChanged();
		partial void On凭证编号Changing(string value);
		partial void On凭证编号Changed();
		partial void On附件Changing(System.Nullable<byte> value);
		partial void On附件Changed();
		partial void On大小Changing(System.Nullable<int> value);
		partial void On大小Changed();
		partial void On备注Changing(string value);
		partial void On备注Changed();
		partial void On经办人Changing(string value);
		partial void On经办人Changed();
		partial void On部门Changing(string value);
		partial void On部门Changed();
		partial void On发出Changing(System.Nullable<bool> value);
		partial void On发出Changed();
		partial void On签批日期Changing(System.Nullable<System.DateTime> value);
		partial void On签批日期Changed();
		partial void On待签Changing(System.Nullable<bool> value);
		partial void On待签Changed();
		partial void On待签岗位Changing(string value);
		partial void On待签岗位Changed();
		partial void On显示Changing(System.Nullable<bool> value);
		partial void On显示Changed();
		partial void OnziChanging(short value);
		partial void OnziChanged();
		partial void On分子IDChanging(string value);
		partial void On分子IDChanged();
		partial void On分子简称Changing(string value);
		partial void On分子简称Changed();
		partial void On扣款Changing(System.Nullable<decimal> value);
		partial void On扣款Changed();
		partial void On管率1Changing(System.Nullable<decimal> value);
		partial void On管率1Changed();
		partial void On管费1Changing(System.Nullable<decimal> value);
		partial void On管费1Changed();
		partial void On管率2Changing(System.Nullable<decimal> value);
		partial void On管率2Changed();
		partial void On管费2Changing(System.Nullable<decimal> value);
		partial void On管费2Changed();
		partial void On可用Changing(System.Nullable<decimal> value);
		partial void On可用Changed();
		partial void On发票金额Changing(System.Nullable<decimal> value);
		partial void On发票金额Changed();
		partial void On发票税额Changing(System.Nullable<decimal> value);
		partial void On发票税额Changed();
		partial void On扣款基数Changing(string value);
		partial void On扣款基数Changed();
		partial void On发票日期Changing(System.Nullable<System.DateTime> value);
		partial void On发票日期Changed();
		partial void On生效Changing(System.Nullable<bool> value);
		partial void On生效Changed();
		partial void OnZDJBChanging(System.Nullable<byte> value);
		partial void OnZDJBChanged();
		partial void On抵扣税款Changing(System.Nullable<decimal> value);
		partial void On抵扣税款Changed();
		partial void OnzzsChanging(System.Nullable<bool> value);
		partial void OnzzsChanged();
		partial void On附加税率Changing(System.Nullable<decimal> value);
		partial void On附加税率Changed();
		partial void On附加税Changing(System.Nullable<decimal> value);
		partial void On附加税Changed();
		
		/// <summary>
		/// LINQ to SQL also uses this parameterless constructor when it materializes query results.
		/// It then fills fields through the Storage names, so no setter, hook or event runs while a
		/// row loads.
		/// </summary>
		public 收款单()
		{
			// Runs before any column value is present, whether the instance is new or is being
			// loaded from a query.
			OnCreated();
		}
		
		/// <summary>
		/// IsDbGenerated leaves this column out of the INSERT, and AutoSync.Always copies the
		/// database's value back into _ID after each insert and update. ID is not part of the key,
		/// so the row is still found by gz and 编号.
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
				// Assigning the value already held raises no events and does not mark the entity
				// as changed, so no UPDATE is sent for it.
				if ((this._ID != value))
				{
					// The hook runs first, so it can validate the new value against the old one
					// still in _ID.
					this.OnIDChanging(value);
					// Must come before the store: the change tracker snapshots the original values
					// when this event fires, and it compares against that snapshot to build the
					// UPDATE.
					this.SendPropertyChanging();
					this._ID = value;
					// The name passed here must match the property name exactly, or bindings
					// listening for "ID" will not refresh.
					this.SendPropertyChanged("ID");
					this.OnIDChanged();
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime keeps only whole minutes, so on save a time such as 10:15:40 is rounded to
		/// 10:16 and the seconds are lost.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.On日期Changing(value);
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
					this.On日期Changed();
				}
			}
		}
		
		/// <summary>
		/// IsPrimaryKey together with 编号 makes a two-column key. The pair must be unique across the
		/// table and is what LINQ to SQL uses to recognize the same row across queries.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.OngzChanging(value);
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
					this.OngzChanged();
				}
			}
		}
		
		/// <summary>
		/// CanBeNull=false declares that this key column takes no null. VarChar(10) allows at most
		/// ten characters, and the database rejects a longer value rather than shortening it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false, IsPrimaryKey=true)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				// String != compares by value and is case-sensitive, so a change only in case
				// still counts as a change. Null and the empty string also count as different
				// values.
				if ((this._编号 != value))
				{
					this.On编号Changing(value);
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
					this.On编号Changed();
				}
			}
		}
		
		/// <summary>
		/// Money holds four decimal places. On save, a value like 12.34567 is rounded by the server
		/// to 12.3457, so a reload can differ from what was set.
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
				// Decimal equality ignores trailing zeros: changing 5.0m to 5.00m is treated as
				// equal and raises nothing. Changing null to 0 is not equal and does raise the
				// events.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.On数量Changing(value);
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
					this.On数量Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_金额", DbType="Money")]
		public System.Nullable<decimal> 金额
		{
			get
			{
				return this._金额;
			}
			set
			{
				if ((this._金额 != value))
				{
					this.On金额Changing(value);
					this.SendPropertyChanging();
					this._金额 = value;
					this.SendPropertyChanged("金额");
					this.On金额Changed();
				}
			}
		}
		
		/// <summary>
		/// A rate stored as Money also keeps only four decimal places, so 0.12345 is stored as
		/// 0.1235.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税率", DbType="Money")]
		public System.Nullable<decimal> 税率
		{
			get
			{
				return this._税率;
			}
			set
			{
				if ((this._税率 != value))
				{
					this.On税率Changing(value);
					this.SendPropertyChanging();
					this._税率 = value;
					this.SendPropertyChanged("税率");
					this.On税率Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税额", DbType="Money")]
		public System.Nullable<decimal> 税额
		{
			get
			{
				return this._税额;
			}
			set
			{
				if ((this._税额 != value))
				{
					this.On税额Changing(value);
					this.SendPropertyChanging();
					this._税额 = value;
					this.SendPropertyChanged("税额");
					this.On税额Changed();
				}
			}
		}
		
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_自开工", DbType="Money")]
		public System.Nullable<decimal> 自开工
		{
			get
			{
				return this._自开工;
			}
			set
			{
				if ((this._自开工 != value))
				{
					this.On自开工Changing(value);
					this.SendPropertyChanging();
					this._自开工 = value;
					this.SendPropertyChanged("自开工");
					this.On自开工Changed();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(64) counts UTF-16 characters, not bytes, so up to 64 Chinese characters fit.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_摘要", DbType="NVarChar(64)")]
		public string 摘要
		{
			get
			{
				return this._摘要;
			}
			set
			{
				if ((this._摘要 != value))
				{
					this.On摘要Changing(value);
					this.SendPropertyChanging();
					this._摘要 = value;
					this.SendPropertyChanged("摘要");
					this.On摘要Changed();
				}
			}
		}
		
		/// <summary>
		/// A null here is written as SQL NULL. No association is mapped in this class, so changing
		/// the number loads no related object.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同ID", DbType="Int")]
		public System.Nullable<int> 合同ID
		{
			get
			{
				return this._合同ID;
			}
			set
			{
				if ((this._合同ID != value))
				{
					this.On合同IDChanging(value);
					this.SendPropertyChanging();
					this._合同ID = value;
					this.SendPropertyChanged("合同ID");
					this.On合同IDChanged();
				}
			}
		}
		
		/// <summary>
		/// VarChar is non-Unicode: characters outside the column's code page may be stored as
		/// question marks, unlike the NVarChar columns.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同编号", DbType="VarChar(20)")]
		public string 合同编号
		{
			get
			{
				return this._合同编号;
			}
			set
			{
				if ((this._合同编号 != value))
				{
					this.On合同编号Changing(value);
					this.SendPropertyChanging();
					this._合同编号 = value;
					this.SendPropertyChanged("合同编号");
					this.On合同编号Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ti", DbType="Int")]
		public System.Nullable<int> ti
		{
			get
			{
				return this._ti;
			}
			set
			{
				if ((this._ti != value))
				{
					this.OntiChanging(value);
					this.SendPropertyChanging();
					this._ti = value;
					this.SendPropertyChanged("ti");
					this.OntiChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户名称", DbType="NVarChar(24)")]
		public string 客户名称
		{
			get
			{
				return this._客户名称;
			}
			set
			{
				if ((this._客户名称 != value))
				{
					this.On客户名称Changing(value);
					this.SendPropertyChanging();
					this._客户名称 = value;
					this.SendPropertyChanged("客户名称");
					this.On客户名称Changed();
				}
			}
		}
		
		/// <summary>
		/// Only four characters fit; a fifth causes the database to reject the insert or update
		/// rather than shorten the text.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_联系人", DbType="NVarChar(4)")]
		public string 联系人
		{
			get
			{
				return this._联系人;
			}
			set
			{
				if ((this._联系人 != value))
				{
					this.On联系人Changing(value);
					this.SendPropertyChanging();
					this._联系人 = value;
					this.SendPropertyChanged("联系人");
					this.On联系人Changed();
				}
			}
		}
		
		/// <summary>
		/// Stored as non-Unicode text of at most 16 characters, so formatting characters count
		/// against the limit.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_联系人手机", DbType="VarChar(16)")]
		public string 联系人手机
		{
			get
			{
				return this._联系人手机;
			}
			set
			{
				if ((this._联系人手机 != value))
				{
					this.On联系人手机Changing(value);
					this.SendPropertyChanging();
					this._联系人手机 = value;
					this.SendPropertyChanged("联系人手机");
					this.On联系人手机Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.On工程IDChanging(value);
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
					this.On工程IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程名称", DbType="NVarChar(64)")]
		public string 工程名称
		{
			get
			{
				return this._工程名称;
			}
			set
			{
				if ((this._工程名称 != value))
				{
					this.On工程名称Changing(value);
					this.SendPropertyChanging();
					this._工程名称 = value;
					this.SendPropertyChanged("工程名称");
					this.On工程名称Changed();
				}
			}
		}
		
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
					this.OnbiChanging(value);
					this.SendPropertyChanging();
					this._bi = value;
					this.SendPropertyChanged("bi");
					this.OnbiChanged();
				}
			}
		}
		
		/// <summary>
		/// Although its name ends in ID, this column is mapped as VarChar(20) text, unlike the int
		/// ID columns around it, so comparisons on it are string comparisons.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位ID", DbType="VarChar(20)")]
		public string 部位ID
		{
			get
			{
				return this._部位ID;
			}
			set
			{
				if ((this._部位ID != value))
				{
					this.On部位IDChanging(value);
					this.SendPropertyChanging();
					this._部位ID = value;
					this.SendPropertyChanged("部位ID");
					this.On部位IDChanged();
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票ID", DbType="Int")]
		public System.Nullable<int> 发票ID
		{
			get
			{
				return this._发票ID;
			}
			set
			{
				if ((this._发票ID != value))
				{
					this.On发票IDChanging(value);
					this.SendPropertyChanging();
					this._发票ID = value;
					this.SendPropertyChanged("发票ID");
					this.On发票IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票编号", DbType="VarChar(10)")]
		public string 发票编号
		{
			get
			{
				return this._发票编号;
			}
			set
			{
				if ((this._发票编号 != value))
				{
					this.On发票编号Changing(value);
					this.SendPropertyChanging();
					this._发票编号 = value;
					this.SendPropertyChanged("发票编号");
					this.On发票编号Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证ID", DbType="Int")]
		public System.Nullable<int> 凭证ID
		{
			get
			{
				return this._凭证ID;
			}
			set
			{
				if ((this._凭证ID != value))
				{
					this.On凭证IDChanging(value);
					this.SendPropertyChanging();
					this._凭证ID = value;
					this.SendPropertyChanged("凭证ID");
					this.On凭证IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证编号", DbType="VarChar(10)")]
		public string 凭证编号
		{
			get
			{
				return this._凭证编号;
			}
			set
			{
				if ((this._凭证编号 != value))
				{
					this.On凭证编号Changing(value);
					this.SendPropertyChanging();
					this._凭证编号 = value;
					this.SendPropertyChanged("凭证编号");
					this.On凭证编号Changed();
				}
			}
		}
		
		/// <summary>
		/// TinyInt matches byte exactly, 0 to 255, so no value set from C# can overflow the column.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.On附件Changing(value);
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
					this.On附件Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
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
					this.On大小Changing(value);
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
					this.On大小Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.On经办人Changing(value);
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
					this.On经办人Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.On部门Changing(value);
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
					this.On部门Changed();
				}
			}
		}
		
		/// <summary>
		/// A nullable Bit has three states; null is distinct from false, and code that tests it
		/// must handle all three.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发出", DbType="Bit")]
		public System.Nullable<bool> 发出
		{
			get
			{
				return this._发出;
			}
			set
			{
				if ((this._发出 != value))
				{
					this.On发出Changing(value);
					this.SendPropertyChanging();
					this._发出 = value;
					this.SendPropertyChanged("发出");
					this.On发出Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable SmallDateTime: null means no value, and any set value is rounded to the minute
		/// like 日期.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.On签批日期Changing(value);
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
					this.On签批日期Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.On待签Changing(value);
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
					this.On待签Changed();
				}
			}
		}
		
		/// <summary>
		/// At 128 characters this is the widest text column in the row.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.On待签岗位Changing(value);
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
					this.On待签岗位Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_显示", DbType="Bit")]
		public System.Nullable<bool> 显示
		{
			get
			{
				return this._显示;
			}
			set
			{
				if ((this._显示 != value))
				{
					this.On显示Changing(value);
					this.SendPropertyChanging();
					this._显示 = value;
					this.SendPropertyChanged("显示");
					this.On显示Changed();
				}
			}
		}
		
		/// <summary>
		/// NOT NULL like gz but not part of the key, so changing it updates the row in place.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt NOT NULL")]
		public short zi
		{
			get
			{
				return this._zi;
			}
			set
			{
				if ((this._zi != value))
				{
					this.OnziChanging(value);
					this.SendPropertyChanging();
					this._zi = value;
					this.SendPropertyChanged("zi");
					this.OnziChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.On分子IDChanging(value);
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
					this.On分子IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.On分子简称Changing(value);
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
					this.On分子简称Changed();
				}
			}
		}
		
		/// <summary>
		/// Another Money column, with the same four-decimal rounding as 单价.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_扣款", DbType="Money")]
		public System.Nullable<decimal> 扣款
		{
			get
			{
				return this._扣款;
			}
			set
			{
				if ((this._扣款 != value))
				{
					this.On扣款Changing(value);
					this.SendPropertyChanging();
					this._扣款 = value;
					this.SendPropertyChanged("扣款");
					this.On扣款Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_管率1", DbType="Money")]
		public System.Nullable<decimal> 管率1
		{
			get
			{
				return this._管率1;
			}
			set
			{
				if ((this._管率1 != value))
				{
					this.On管率1Changing(value);
					this.SendPropertyChanging();
					this._管率1 = value;
					this.SendPropertyChanged("管率1");
					this.On管率1Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_管费1", DbType="Money")]
		public System.Nullable<decimal> 管费1
		{
			get
			{
				return this._管费1;
			}
			set
			{
				if ((this._管费1 != value))
				{
					this.On管费1Changing(value);
					this.SendPropertyChanging();
					this._管费1 = value;
					this.SendPropertyChanged("管费1");
					this.On管费1Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_管率2", DbType="Money")]
		public System.Nullable<decimal> 管率2
		{
			get
			{
				return this._管率2;
			}
			set
			{
				if ((this._管率2 != value))
				{
					this.On管率2Changing(value);
					this.SendPropertyChanging();
					this._管率2 = value;
					this.SendPropertyChanged("管率2");
					this.On管率2Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_管费2", DbType="Money")]
		public System.Nullable<decimal> 管费2
		{
			get
			{
				return this._管费2;
			}
			set
			{
				if ((this._管费2 != value))
				{
					this.On管费2Changing(value);
					this.SendPropertyChanging();
					this._管费2 = value;
					this.SendPropertyChanged("管费2");
					this.On管费2Changed();
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_可用", DbType="Money")]
		public System.Nullable<decimal> 可用
		{
			get
			{
				return this._可用;
			}
			set
			{
				if ((this._可用 != value))
				{
					this.On可用Changing(value);
					this.SendPropertyChanging();
					this._可用 = value;
					this.SendPropertyChanged("可用");
					this.On可用Changed();
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票金额", DbType="Money")]
		public System.Nullable<decimal> 发票金额
		{
			get
			{
				return this._发票金额;
			}
			set
			{
				if ((this._发票金额 != value))
				{
					this.On发票金额Changing(value);
					this.SendPropertyChanging();
					this._发票金额 = value;
					this.SendPropertyChanged("发票金额");
					this.On发票金额Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票税额", DbType="Money")]
		public System.Nullable<decimal> 发票税额
		{
			get
			{
				return this._发票税额;
			}
			set
			{
				if ((this._发票税额 != value))
				{
					this.On发票税额Changing(value);
					this.SendPropertyChanging();
					this._发票税额 = value;
					this.SendPropertyChanged("发票税额");
					this.On发票税额Changed();
				}
			}
		}
		
		/// <summary>
		/// Text, not a number, despite sitting among the money columns; at most eight characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_扣款基数", DbType="NVarChar(8)")]
		public string 扣款基数
		{
			get
			{
				return this._扣款基数;
			}
			set
			{
				if ((this._扣款基数 != value))
				{
					this.On扣款基数Changing(value);
					this.SendPropertyChanging();
					this._扣款基数 = value;
					this.SendPropertyChanged("扣款基数");
					this.On扣款基数Changed();
				}
			}
		}
		
		/// <summary>
		/// Nullable SmallDateTime with minute precision, like 签批日期.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 发票日期
		{
			get
			{
				return this._发票日期;
			}
			set
			{
				if ((this._发票日期 != value))
				{
					this.On发票日期Changing(value);
					this.SendPropertyChanging();
					this._发票日期 = value;
					this.SendPropertyChanged("发票日期");
					this.On发票日期Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_生效", DbType="Bit")]
		public System.Nullable<bool> 生效
		{
			get
			{
				return this._生效;
			}
			set
			{
				if ((this._生效 != value))
				{
					this.On生效Changing(value);
					this.SendPropertyChanging();
					this._生效 = value;
					this.SendPropertyChanged("生效");
					this.On生效Changed();
				}
			}
		}
		
		/// <summary>
		/// A nullable TinyInt: null or a value from 0 to 255.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ZDJB", DbType="TinyInt")]
		public System.Nullable<byte> ZDJB
		{
			get
			{
				return this._ZDJB;
			}
			set
			{
				if ((this._ZDJB != value))
				{
					this.OnZDJBChanging(value);
					this.SendPropertyChanging();
					this._ZDJB = value;
					this.SendPropertyChanged("ZDJB");
					this.OnZDJBChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_抵扣税款", DbType="Money")]
		public System.Nullable<decimal> 抵扣税款
		{
			get
			{
				return this._抵扣税款;
			}
			set
			{
				if ((this._抵扣税款 != value))
				{
					this.On抵扣税款Changing(value);
					this.SendPropertyChanging();
					this._抵扣税款 = value;
					this.SendPropertyChanged("抵扣税款");
					this.On抵扣税款Changed();
				}
			}
		}
		
		/// <summary>
		/// A nullable Bit, stored as null, false or true.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zzs", DbType="Bit")]
		public System.Nullable<bool> zzs
		{
			get
			{
				return this._zzs;
			}
			set
			{
				if ((this._zzs != value))
				{
					this.OnzzsChanging(value);
					this.SendPropertyChanging();
					this._zzs = value;
					this.SendPropertyChanged("zzs");
					this.OnzzsChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附加税率", DbType="Money")]
		public System.Nullable<decimal> 附加税率
		{
			get
			{
				return this._附加税率;
			}
			set
			{
				if ((this._附加税率 != value))
				{
					this.On附加税率Changing(value);
					this.SendPropertyChanging();
					this._附加税率 = value;
					this.SendPropertyChanged("附加税率");
					this.On附加税率Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附加税", DbType="Money")]
		public System.Nullable<decimal> 附加税
		{
			get
			{
				return this._附加税;
			}
			set
			{
				if ((this._附加税 != value))
				{
					this.On附加税Changing(value);
					this.SendPropertyChanging();
					this._附加税 = value;
					this.SendPropertyChanged("附加税");
					this.On附加税Changed();
				}
			}
		}
		
		/// <summary>
		/// Raised before each real change, always with empty-string args, and never for a write of
		/// an equal value.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after the field is stored, with the column's property name, so handlers read the
		/// new value.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual, so a subclass can add behaviour, but an override that skips the raise would
		/// stop the DataContext from seeing the pending change.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				// Handlers run synchronously within the setter. If one throws, the new value is
				// never stored and PropertyChanged is not raised.
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Called only after the field holds the new value, so handlers that read the property back
		/// see the update.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				// A new args object is created for each raise, carrying the name passed in by the
				// setter.
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
#pragma warning restore 1591
