/*
 * Maps rows of the dbo.印章使用C table for LINQ to SQL in the same way: each column has a field and a
 * property. The setter raises PropertyChanging, writes the field and raises PropertyChanged, but
 * only when the value differs. Rows are identified by the pair 单ID and 序号 rather than by the
 * identity column ID.
 */
#pragma warning disable 1591

namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.印章使用C")]
	public class 印章使用C : INotifyPropertyChanging, INotifyPropertyChanged
	{

		/// <summary>
		/// This is the same kind of shared empty-name argument object, so changing events from this
		/// class also carry no property name.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);

		private int _ID;

		private int _单ID;

		private short _序号;

		private int? _印章ID;

		private string _编号;

		private string _名称;

		private string _类别;

		private string _备注;

		private System.Nullable<bool> _归还;

		private System.Nullable<System.DateTime> _归还日期;

		public 印章使用C()
		{
		}

		/// <summary>
		/// ID is generated by the database but is not the key. AutoSync.Always reloads it after
		/// every insert and update, so its in-memory value follows the database rather than
		/// anything code assigned.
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
		/// 单ID is the first half of the composite key, with 序号. Both are NOT NULL, so a new object
		/// starts with the key (0, 0), and inserting a second row with the same pair breaks the
		/// primary key. LINQ to SQL refuses changes to a key member of a tracked object, so set
		/// both before inserting.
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
		/// Held as short because the column is SmallInt, so values within one 单ID go up to 32767.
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
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_印章ID", DbType="Int")]
		public int? 印章ID
		{
			get
			{
				return this._印章ID;
			}
			set
			{
				if ((this._印章ID != value))
				{
					this.SendPropertyChanging();
					this._印章ID = value;
					this.SendPropertyChanged("印章ID");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10)")]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(30)")]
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
					this.SendPropertyChanging();
					this._名称 = value;
					this.SendPropertyChanged("名称");
				}
			}
		}

		/// <summary>
		/// 类别 here is NVarChar(8) and 备注 is NVarChar(32), both shorter than the same-named columns
		/// of 印章使用 (10 and 64). Values copied between the two classes can therefore be too long for
		/// this table, and nothing here shortens them.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(8)")]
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
		/// Bit maps to bool?, so null, true and false are distinct, and reading code decides what
		/// null means.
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

		public event PropertyChangingEventHandler PropertyChanging;

		public event PropertyChangedEventHandler PropertyChanged;

		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}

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
