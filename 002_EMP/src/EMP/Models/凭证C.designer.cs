#pragma warning disable 1591

namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.凭证C")]
	public partial class 凭证C
          : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private int _单ID;
		
		private byte _序号;
		
		private string _摘要;
		
		private System.Nullable<short> _ki;
		
		private string _科目编号;
		
		private string _科目全称;
		
		private System.Nullable<decimal> _借方;
		
		private System.Nullable<decimal> _贷方;
		
		private int _tki;
		
		private System.Nullable<decimal> _余额;
		
		private System.Nullable<char> _方向;
		
		private string _辅助;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _合价;
		
		private System.Nullable<int> _客户ID;
		
		private string _客户名称;
		
		private System.Nullable<int> _供方ID;
		
		private string _供方名称;
		
		private System.Nullable<int> _职员ID;
		
		private string _姓名;
		
		private string _组织ID;
		
		private string _组织名称;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		private System.Nullable<int> _设备ID;
		
		private string _设备编号;
		
		private string _设备名称;
		
    #region Extensibility Method Definitions
    partial void OnCreated();
    partial void OnIDChanging(int value);
    partial void OnIDChanged();
    partial void On单IDChanging(int value);
    partial void On单IDChanged();
    partial void On序号Changing(byte value);
    partial void On序号Changed();
    partial void On摘要Changing(string value);
    partial void On摘要Changed();
    partial void OnkiChanging(System.Nullable<short> value);
    partial void OnkiChanged();
    partial void On科目编号Changing(string value);
    partial void On科目编号Changed();
    partial void On科目全称Changing(string value);
    partial void On科目全称Changed();
    partial void On借方Changing(System.Nullable<decimal> value);
    partial void On借方Changed();
    partial void On贷方Changing(System.Nullable<decimal> value);
    partial void On贷方Changed();
    partial void OntkiChanging(int value);
    partial void OntkiChanged();
    partial void On余额Changing(System.Nullable<decimal> value);
    partial void On余额Changed();
    partial void On方向Changing(System.Nullable<char> value);
    partial void On方向Changed();
    partial void On辅助Changing(string value);
    partial void On辅助Changed();
    partial void On数量Changing(System.Nullable<decimal> value);
    partial void On数量Changed();
    partial void On单价Changing(System.Nullable<decimal> value);
    partial void On单价Changed();
    partial void On合价Changing(System.Nullable<decimal> value);
    partial void On合价Changed();
    partial void On客户IDChanging(System.Nullable<int> value);
    partial void On客户IDChanged();
    partial void On客户名称Changing(string value);
    partial void On客户名称Changed();
    partial void On供方IDChanging(System.Nullable<int> value);
    partial void On供方IDChanged();
    partial void On供方名称Changing(string value);
    partial void On供方名称Changed();
    partial void On职员IDChanging(System.Nullable<int> value);
    partial void On职员IDChanged();
    partial void On姓名Changing(string value);
    partial void On姓名Changed();
    partial void On组织IDChanging(string value);
    partial void On组织IDChanged();
    partial void On组织名称Changing(string value);
    partial void On组织名称Changed();
    partial void On工程IDChanging(System.Nullable<int> value);
    partial void On工程IDChanged();
    partial void On工程简称Changing(string value);
    partial void On工程简称Changed();
    partial void On设备IDChanging(System.Nullable<int> value);
    partial void On设备IDChanged();
    partial void On设备编号Changing(string value);
    partial void On设备编号Changed();
    partial void On设备名称Changing(string value);
    partial void On设备名称Changed();
    #endregion
		
    public 凭证C()
    {
      OnCreated();
    }
		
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
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
					this.OnIDChanged();
				}
			}
		}
		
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="TinyInt NOT NULL", IsPrimaryKey=true)]
		public byte 序号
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_摘要", DbType="NVarChar(32) NOT NULL", CanBeNull=false)]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ki", DbType="SmallInt")]
		public System.Nullable<short> ki
		{
			get
			{
				return this._ki;
			}
			set
			{
				if ((this._ki != value))
				{
					this.OnkiChanging(value);
					this.SendPropertyChanging();
					this._ki = value;
					this.SendPropertyChanged("ki");
					this.OnkiChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_科目编号", DbType="VarChar(16) NOT NULL", CanBeNull=false)]
		public string 科目编号
		{
			get
			{
				return this._科目编号;
			}
			set
			{
				if ((this._科目编号 != value))
				{
					this.On科目编号Changing(value);
					this.SendPropertyChanging();
					this._科目编号 = value;
					this.SendPropertyChanged("科目编号");
					this.On科目编号Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_科目全称", DbType="NVarChar(64)")]
		public string 科目全称
		{
			get
			{
				return this._科目全称;
			}
			set
			{
				if ((this._科目全称 != value))
				{
					this.On科目全称Changing(value);
					this.SendPropertyChanging();
					this._科目全称 = value;
					this.SendPropertyChanged("科目全称");
					this.On科目全称Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_借方", DbType="Money")]
		public System.Nullable<decimal> 借方
		{
			get
			{
				return this._借方;
			}
			set
			{
				if ((this._借方 != value))
				{
					this.On借方Changing(value);
					this.SendPropertyChanging();
					this._借方 = value;
					this.SendPropertyChanged("借方");
					this.On借方Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_贷方", DbType="Money")]
		public System.Nullable<decimal> 贷方
		{
			get
			{
				return this._贷方;
			}
			set
			{
				if ((this._贷方 != value))
				{
					this.On贷方Changing(value);
					this.SendPropertyChanging();
					this._贷方 = value;
					this.SendPropertyChanged("贷方");
					this.On贷方Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_tki", DbType="Int NOT NULL")]
		public int tki
		{
			get
			{
				return this._tki;
			}
			set
			{
				if ((this._tki != value))
				{
					this.OntkiChanging(value);
					this.SendPropertyChanging();
					this._tki = value;
					this.SendPropertyChanged("tki");
					this.OntkiChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_余额", DbType="Money")]
		public System.Nullable<decimal> 余额
		{
			get
			{
				return this._余额;
			}
			set
			{
				if ((this._余额 != value))
				{
					this.On余额Changing(value);
					this.SendPropertyChanging();
					this._余额 = value;
					this.SendPropertyChanged("余额");
					this.On余额Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_方向", DbType="NChar(1)")]
		public System.Nullable<char> 方向
		{
			get
			{
				return this._方向;
			}
			set
			{
				if ((this._方向 != value))
				{
					this.On方向Changing(value);
					this.SendPropertyChanging();
					this._方向 = value;
					this.SendPropertyChanged("方向");
					this.On方向Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_辅助", DbType="NVarChar(128)")]
		public string 辅助
		{
			get
			{
				return this._辅助;
			}
			set
			{
				if ((this._辅助 != value))
				{
					this.On辅助Changing(value);
					this.SendPropertyChanging();
					this._辅助 = value;
					this.SendPropertyChanged("辅助");
					this.On辅助Changed();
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_客户ID", DbType="Int")]
		public System.Nullable<int> 客户ID
		{
			get
			{
				return this._客户ID;
			}
			set
			{
				if ((this._客户ID != value))
				{
					this.On客户IDChanging(value);
					this.SendPropertyChanging();
					this._客户ID = value;
					this.SendPropertyChanged("客户ID");
					this.On客户IDChanged();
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
					this.On供方IDChanging(value);
					this.SendPropertyChanging();
					this._供方ID = value;
					this.SendPropertyChanged("供方ID");
					this.On供方IDChanged();
				}
			}
		}
		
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
					this.On职员IDChanging(value);
					this.SendPropertyChanging();
					this._职员ID = value;
					this.SendPropertyChanged("职员ID");
					this.On职员IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_姓名", DbType="NVarChar(4)")]
		public string 姓名
		{
			get
			{
				return this._姓名;
			}
			set
			{
				if ((this._姓名 != value))
				{
					this.On姓名Changing(value);
					this.SendPropertyChanging();
					this._姓名 = value;
					this.SendPropertyChanged("姓名");
					this.On姓名Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织ID", DbType="VarChar(20)")]
		public string 组织ID
		{
			get
			{
				return this._组织ID;
			}
			set
			{
				if ((this._组织ID != value))
				{
					this.On组织IDChanging(value);
					this.SendPropertyChanging();
					this._组织ID = value;
					this.SendPropertyChanged("组织ID");
					this.On组织IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织名称", DbType="NVarChar(10)")]
		public string 组织名称
		{
			get
			{
				return this._组织名称;
			}
			set
			{
				if ((this._组织名称 != value))
				{
					this.On组织名称Changing(value);
					this.SendPropertyChanging();
					this._组织名称 = value;
					this.SendPropertyChanged("组织名称");
					this.On组织名称Changed();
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.On工程简称Changing(value);
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
					this.On工程简称Changed();
				}
			}
		}
		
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
					this.On设备IDChanging(value);
					this.SendPropertyChanging();
					this._设备ID = value;
					this.SendPropertyChanged("设备ID");
					this.On设备IDChanged();
				}
			}
		}
		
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备名称", DbType="NVarChar(30)")]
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
