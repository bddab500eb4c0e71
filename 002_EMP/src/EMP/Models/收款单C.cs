/*
 * Maps each row of the dbo.收款单C table to one 收款单C object for LINQ to SQL. Every column has a
 * private field and a public property. Each setter does nothing when the new value equals the old
 * one. Otherwise it runs a fixed sequence: the partial Changing hook, the PropertyChanging event,
 * the assignment, the PropertyChanged event, then the partial Changed hook. Rows are identified by
 * the pair 单ID and 序号, while ID is filled in by the database.
 */
using System;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.ComponentModel;

namespace Emp.Models
{
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.收款单C")]
	public partial class 收款单C : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared instance with an empty property name. Every PropertyChanging raised by this
		/// class carries no name, so listeners cannot tell which property is about to change.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new System.ComponentModel.PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// The Storage names in the column attributes point LINQ to SQL at these fields. Values
		/// loaded from the database are written straight into them, bypassing the setters and
		/// raising no events or hooks.
		/// </summary>
		private int _ID;
		
		private int _单ID;
		
		private short _序号;
		
		private string _摘要;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _税率;
		
		private System.Nullable<decimal> _税额;
		
		private System.Nullable<decimal> _合价;
		
		private string _备注;
		
		private System.Nullable<bool> _zzs;
		
    #region Extensibility Method Definitions
    /// <summary>
    /// Each Changing hook receives the incoming value while the field still holds the old one. A
    /// partial method with no body in any part of the class does nothing when called.
    /// </summary>
    partial void OnCreated();
    partial void OnIDChanging(int value);
    partial void OnIDChanged();
    partial void On单IDChanging(int value);
    partial void On单IDChanged();
    partial void On序号Changing(short value);
    partial void On序号Changed();
    partial void On摘要Changing(string value);
    partial void On摘要Changed();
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
    partial void On备注Changing(string value);
    partial void On备注Changed();
    partial void OnzzsChanging(System.Nullable<bool> value);
    partial void OnzzsChanged();
    #endregion

		/// <summary>
		/// OnCreated is the only work done here, so fields start at their defaults: 0 for ID, 单ID
		/// and 序号, and null for every nullable and string column.
		/// </summary>
		public 收款单C()
		{
			OnCreated();
		}
		
		/// <summary>
		/// Not part of the key despite its name. The identity column is generated on insert, and
		/// with AutoSync.Always it is read back after every insert and update, replacing whatever
		/// was set here.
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
				if ((this._ID != value))
				{
					this.OnIDChanging(value);
					// Raised before the assignment so a listener still sees the old value. Moving
					// it below the assignment would hand any listener the new value as if it were
					// the original.
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
					this.OnIDChanged();
				}
			}
		}
		
		/// <summary>
		/// 单ID and 序号 together form the composite primary key, so each pair must be unique per row.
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
				if ((this._单ID != value))
				{
					this.On单IDChanging(value);
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
					this.On单IDChanged();
				}
			}
		}
		
		/// <summary>
		/// A short, matching SmallInt, so values are limited to -32768 through 32767.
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
		/// The setter does not check length; a value longer than 64 characters is limited only by
		/// the column itself.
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				// The != guard compares decimal values. Setting 1.00m when 1.0m is held counts as
				// no change, so no events fire and the stored scale stays 1.0.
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
		/// Like the other decimal columns, this maps to Money, which keeps four decimal places.
		/// 0.13 round-trips unchanged, but 0.123456 would lose digits in the database.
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
		
		/// <summary>
		/// A nullable bool against a nullable Bit column, so null, true and false are three
		/// distinct states. Moving from null to false does raise the events.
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
		
		/// <summary>
		/// These two events satisfy the implemented interfaces; nothing in this class subscribes to
		/// them.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual so a derived class can change how notification happens. The null check skips the
		/// raise when there are no subscribers.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Unlike the changing side, each call builds new event args carrying the name string
		/// passed by the setter. That string must match the property's name for listeners keyed on
		/// names to react.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
