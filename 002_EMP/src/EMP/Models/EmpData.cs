#pragma warning disable 1591

namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	/// <summary>
	/// Each instance stands for one row of this table. Its identity is the composite primary key of
	/// gz and 编号, not the ID column.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.证件使用")]
	public class 证件使用 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// This single static instance is shared by every row object and every setter, so changing
		/// events carry an empty property name. A listener learns that the object is about to
		/// change but not which member is changing.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private System.DateTime _日期;
		
		private short _gz;
		
		private string _编号;
		
		private System.Nullable<int> _证件ID;
		
		private string _证件编号;
		
		private string _类别;
		
		private System.Nullable<System.DateTime> _开始日期;
		
		private System.Nullable<System.DateTime> _结束日期;
		
		private System.Nullable<short> _份数;
		
		private System.Nullable<int> _投作ID;
		
		private System.Nullable<int> _投程ID;
		
		private string _投程名称;
		
		private System.Nullable<System.DateTime> _归还日期;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<int> _大小;
		
		private string _备注;
		
		private string _经办人;
		
		private string _部门;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private short _zi;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private System.Nullable<bool> _显示;
		
		private System.Nullable<bool> _发出;
		
		/// <summary>
		/// The constructor leaves every field at its CLR default. The non-nullable 日期 therefore
		/// starts at DateTime.MinValue until it is assigned.
		/// </summary>
		public 证件使用()
		{
		}
		
		/// <summary>
		/// The database generates this identity value, so LINQ to SQL leaves it out of INSERT
		/// statements. AutoSync.Always reads the value back into the object after every insert and
		/// update. Any value assigned before submit is replaced.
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
				// The equality guard keeps events quiet when the value has not changed. Assigning
				// the same number twice raises no events and does not mark the row as modified.
				if ((this._ID != value))
				{
					// Changing must fire while the field still holds the old value, because a
					// change tracker may capture the original state at this point. Moving this
					// call after the assignment would lose the original value.
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime accepts only dates from 1900-01-01 through 2079-06-06 and stores them to
		/// the minute. Because the column is NOT NULL and the property is non-nullable, this value
		/// must be set inside that range before submit. The default DateTime lies outside it.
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
				// DateTime equality compares ticks, so a value that differs only in seconds still
				// raises events, even though the stored SmallDateTime would round it away.
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// gz is the first part of the composite key. LINQ to SQL does not allow an identity member
		/// to change on an entity it is already tracking, so set gz before the object is attached
		/// or inserted.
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
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		/// <summary>
		/// 编号 is the second part of the key. CanBeNull=false marks null as invalid for this member,
		/// and VarChar limits it to 10 non-Unicode characters. The setter checks neither rule, so a
		/// longer or null value fails only when the database sees it.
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
				// String inequality here compares contents, not references. A new string with the
				// same text as the stored one therefore raises no events.
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_证件ID", DbType="Int")]
		public System.Nullable<int> 证件ID
		{
			get
			{
				return this._证件ID;
			}
			set
			{
				// Comparing Nullable values is lifted. Null against null counts as equal and
				// raises nothing, while null against 0 counts as different, so clearing a value or
				// setting it from null fires both events.
				if ((this._证件ID != value))
				{
					this.SendPropertyChanging();
					this._证件ID = value;
					this.SendPropertyChanged("证件ID");
				}
			}
		}
		
		/// <summary>
		/// VarChar(10) holds non-Unicode text, while the NVarChar columns in this class hold
		/// Unicode text. Only the database applies the length and character-set limits.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_证件编号", DbType="VarChar(10)")]
		public string 证件编号
		{
			get
			{
				return this._证件编号;
			}
			set
			{
				if ((this._证件编号 != value))
				{
					this.SendPropertyChanging();
					this._证件编号 = value;
					this.SendPropertyChanged("证件编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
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
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开始日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 开始日期
		{
			get
			{
				return this._开始日期;
			}
			set
			{
				if ((this._开始日期 != value))
				{
					this.SendPropertyChanging();
					this._开始日期 = value;
					this.SendPropertyChanged("开始日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结束日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 结束日期
		{
			get
			{
				return this._结束日期;
			}
			set
			{
				if ((this._结束日期 != value))
				{
					this.SendPropertyChanging();
					this._结束日期 = value;
					this.SendPropertyChanged("结束日期");
				}
			}
		}
		
		/// <summary>
		/// SmallInt limits this value to -32768 through 32767, which matches the short type, so the
		/// CLR type itself enforces the range.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_份数", DbType="SmallInt")]
		public System.Nullable<short> 份数
		{
			get
			{
				return this._份数;
			}
			set
			{
				// Suppose 份数 is null and is set to 1. The lifted comparison finds them different,
				// Changing fires, the field becomes 1, and Changed fires with "份数". Setting it to
				// 1 again does nothing.
				if ((this._份数 != value))
				{
					this.SendPropertyChanging();
					this._份数 = value;
					this.SendPropertyChanged("份数");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_投作ID", DbType="Int")]
		public System.Nullable<int> 投作ID
		{
			get
			{
				return this._投作ID;
			}
			set
			{
				if ((this._投作ID != value))
				{
					this.SendPropertyChanging();
					this._投作ID = value;
					this.SendPropertyChanged("投作ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_投程ID", DbType="Int")]
		public System.Nullable<int> 投程ID
		{
			get
			{
				return this._投程ID;
			}
			set
			{
				if ((this._投程ID != value))
				{
					this.SendPropertyChanging();
					this._投程ID = value;
					this.SendPropertyChanged("投程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_投程名称", DbType="NVarChar(24)")]
		public string 投程名称
		{
			get
			{
				return this._投程名称;
			}
			set
			{
				if ((this._投程名称 != value))
				{
					this.SendPropertyChanging();
					this._投程名称 = value;
					this.SendPropertyChanged("投程名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_归还日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 归还日期
		{
			get
			{
				return this._归还日期;
			}
			set
			{
				if ((this._归还日期 != value))
				{
					this.SendPropertyChanging();
					this._归还日期 = value;
					this.SendPropertyChanged("归还日期");
				}
			}
		}
		
		/// <summary>
		/// TinyInt stores 0 through 255, which matches byte, so the database cannot receive a value
		/// out of range from this property.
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
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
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
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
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
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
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
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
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
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		/// <summary>
		/// The Bit column allows NULL, so this property has three states: true, false or null. Code
		/// that reads it must handle null separately from false.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				// Setting this property from null to false counts as a change under the lifted
				// comparison and raises both events.
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		/// <summary>
		/// zi is NOT NULL and is not part of the key. As a short it always has a value, 0 unless
		/// assigned, so an unset zi is stored as 0.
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
					this.SendPropertyChanging();
					this._zi = value;
					this.SendPropertyChanged("zi");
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
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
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
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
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
					this.SendPropertyChanging();
					this._显示 = value;
					this.SendPropertyChanged("显示");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._发出 = value;
					this.SendPropertyChanged("发出");
				}
			}
		}
		
		/// <summary>
		/// LINQ to SQL subscribes to this event on entities it tracks. If it has no handler,
		/// setters change fields silently and the update goes unnoticed.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// The method is virtual, so a subclass can add behaviour before each change. Any override
		/// should still raise the event, or tracking of original values breaks.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				// If no handler is attached, nothing is raised and the setter goes straight on to
				// assign the field.
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// The name passed in is the property name as a literal string. Renaming a property without
		/// changing its literal leaves listeners bound to the old name.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				// Unlike the changing event, this creates new event arguments on every call so
				// that each notification carries its property name.
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
	
	/// <summary>
	/// Each instance stands for one row of this second table, keyed by the pair 单ID and 序号. The
	/// notification pattern and helper members work the same way as in the class above.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.证件使用C")]
	public class 证件使用C : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// This class has its own static empty-name instance, shared by all of its rows and setters
		/// in the same way as the one above.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private int _单ID;
		
		private short _序号;
		
		private string _用证编号;
		
		private string _经办人;
		
		private System.Nullable<System.DateTime> _申请日期;
		
		private System.Nullable<int> _证件ID;
		
		private string _证件编号;
		
		private string _证件名称;
		
		private string _证件类别;
		
		private string _备注;
		
		private System.Nullable<bool> _归还;
		
		private System.Nullable<System.DateTime> _归还日期;
		
		public 证件使用C()
		{
		}
		
		/// <summary>
		/// This identity column is generated by the database and refreshed after insert and update,
		/// exactly like ID above. It is not part of this class's key.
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
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		/// <summary>
		/// 单ID is the first part of the composite key, so assign it before the row is attached or
		/// inserted, because LINQ to SQL does not allow key members of a tracked row to change.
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
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		/// <summary>
		/// 序号 completes the key. Two rows with the same 单ID must have different 序号 values. SmallInt
		/// limits it to -32768 through 32767.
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
				// Value equality on short means that reassigning the same 序号 raises no events, so
				// the key counts as unchanged.
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		/// <summary>
		/// VarChar(10), non-Unicode. The setter does not check length, so only the column limits
		/// it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_用证编号", DbType="VarChar(10)")]
		public string 用证编号
		{
			get
			{
				return this._用证编号;
			}
			set
			{
				if ((this._用证编号 != value))
				{
					this.SendPropertyChanging();
					this._用证编号 = value;
					this.SendPropertyChanged("用证编号");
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
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_申请日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 申请日期
		{
			get
			{
				return this._申请日期;
			}
			set
			{
				if ((this._申请日期 != value))
				{
					this.SendPropertyChanging();
					this._申请日期 = value;
					this.SendPropertyChanged("申请日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_证件ID", DbType="Int")]
		public System.Nullable<int> 证件ID
		{
			get
			{
				return this._证件ID;
			}
			set
			{
				if ((this._证件ID != value))
				{
					this.SendPropertyChanging();
					this._证件ID = value;
					this.SendPropertyChanged("证件ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_证件编号", DbType="VarChar(10)")]
		public string 证件编号
		{
			get
			{
				return this._证件编号;
			}
			set
			{
				if ((this._证件编号 != value))
				{
					this.SendPropertyChanging();
					this._证件编号 = value;
					this.SendPropertyChanged("证件编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_证件名称", DbType="NVarChar(24)")]
		public string 证件名称
		{
			get
			{
				return this._证件名称;
			}
			set
			{
				if ((this._证件名称 != value))
				{
					this.SendPropertyChanging();
					this._证件名称 = value;
					this.SendPropertyChanged("证件名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_证件类别", DbType="NVarChar(8)")]
		public string 证件类别
		{
			get
			{
				return this._证件类别;
			}
			set
			{
				if ((this._证件类别 != value))
				{
					this.SendPropertyChanging();
					this._证件类别 = value;
					this.SendPropertyChanged("证件类别");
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
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		/// <summary>
		/// This nullable Bit has three states, and null is not the same as false when compared.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_归还", DbType="Bit")]
		public System.Nullable<bool> 归还
		{
			get
			{
				return this._归还;
			}
			set
			{
				// Setting 归还 from null to true, or from true to null, counts as different and
				// raises both events. Null to null raises nothing.
				if ((this._归还 != value))
				{
					this.SendPropertyChanging();
					this._归还 = value;
					this.SendPropertyChanged("归还");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_归还日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 归还日期
		{
			get
			{
				return this._归还日期;
			}
			set
			{
				if ((this._归还日期 != value))
				{
					this.SendPropertyChanging();
					this._归还日期 = value;
					this.SendPropertyChanged("归还日期");
				}
			}
		}
		
		/// <summary>
		/// When a DataContext tracks this row it listens here. Without a handler, changes to
		/// properties are not noticed.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Fires before each field is overwritten so that a listener can still read the old value.
		/// Overrides should keep that timing.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Passes the literal property name from the setter. A listener matching on names depends
		/// on those literals staying in step with the property names.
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
#pragma warning restore 1591
