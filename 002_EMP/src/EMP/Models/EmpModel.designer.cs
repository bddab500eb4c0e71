using System;
using System.ComponentModel;
using System.Data.Linq.Mapping;

namespace Emp.Models {

[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.付审单")]
public class 付审单 : INotifyPropertyChanging, INotifyPropertyChanged {
  
  private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
  
  private string _编号;
  
  private System.DateTime _日期;
  
  private System.Nullable<decimal> _实际付款;
  
  private string _大写金额;
  
  private int _ID;
  
  private System.Nullable<System.DateTime> _签批日期;
  
  private System.Nullable<bool> _待签;
  
  private string _待签岗位;
  
  private short _zi;
  
  private string _单位简称;
  
  private System.Nullable<int> _工程ID;
  
  private string _工程编号;
  
  private System.Nullable<int> _供方ID;
  
  private System.Nullable<int> _合同ID;
  
  private string _合同编号;
  
  private string _类别;
  
  private string _主题;
  
  private System.Nullable<decimal> _供方结算;
  
  private System.Nullable<decimal> _供方付款;
  
  private System.Nullable<decimal> _供方欠款;
  
  private System.Nullable<decimal> _合同额;
  
  private System.Nullable<decimal> _合同结算;
  
  private System.Nullable<decimal> _合同付款;
  
  private System.Nullable<decimal> _合同欠款;
  
  private System.Nullable<decimal> _计划付款;
  
  private System.Nullable<decimal> _审批付款;
  
  private string _备注;
  
  private string _分子ID;
  
  private string _付款方式;
  
  private string _发票编号;
  
  private System.Nullable<int> _发票ID;
  
  private System.Nullable<decimal> _供方付率;
  
  private System.Nullable<decimal> _结算付率;
  
  private System.Nullable<decimal> _本期计划;
  
  private System.Nullable<decimal> _本期付款;
  
  private System.Nullable<decimal> _发生额;
  
  private System.Nullable<int> _计划ID;
  
  private string _计划编号;
  
  private System.Nullable<byte> _hg;
  
  private string _供方名称;
  
  private string _科目;
  
  private string _科目ID;
  
  private System.Nullable<short> _ki;
  
  private string _部位ID;
  
  private System.Nullable<int> _bi;
  
  private string _经办人;
  
  private string _部门;
  
  private short _gz;
  
  private System.Nullable<decimal> _发票额;
  
  private System.Nullable<decimal> _差额;
  
  private string _支票号;
  
  private System.Nullable<System.DateTime> _发票日期;
  
  private System.Nullable<decimal> _合同付率;
  
  private System.Nullable<byte> _合次;
  
  private System.Nullable<bool> _已结算;
  
  private System.Nullable<decimal> _本次付率;
  
  private System.Nullable<int> _凭证ID;
  
  private string _凭证编号;
  
  private System.Nullable<decimal> _供方审批;
  
  private string _开户行;
  
  private string _账号;
  
  private string _税号;
  
  private System.Nullable<byte> _附件;
  
  private System.Nullable<int> _大小;
  
  private System.Nullable<bool> _末次;
  
  private System.Nullable<decimal> _税率;
  
  private System.Nullable<decimal> _税额;
  
  private string _供方经办人;
  
  private System.Nullable<short> _ci;
  
  private System.Nullable<decimal> _工程收款;
  
  private System.Nullable<decimal> _工程付款;
  
  private System.Nullable<decimal> _工程可用;
  
  private System.Nullable<decimal> _进度比;
  
  private string _合同类别;
  
  private System.Nullable<decimal> _合类付率;
  
  private System.Nullable<decimal> _合类变后;
  
  private System.Nullable<bool> _显示;
  
  private System.Nullable<bool> _发出;
  
  private System.Nullable<bool> _生效;
  
  private string _工程名称;
  
  private string _部项全称;
  
  private string _部位名称;
  
  private System.Nullable<byte> _ZDJB;
  
  private System.Nullable<decimal> _合类付款;
  
  private System.Nullable<int> _细项;
  
  private string _名称;
  
  private string _付款阶段;
  
  private System.Nullable<decimal> _合同约付率;
  
  private System.Nullable<byte> _合同付次;
  
  private string _结审单号;
  
  private System.Nullable<int> _结审单ID;
  
  private System.Nullable<byte> _发票张数;
  
  public 付审单() {
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
  public string 编号 {
    get {
      return this._编号;
    }
    set {
      if ((this._编号 != value)) {
        this.SendPropertyChanging();
        this._编号 = value;
        this.SendPropertyChanged("编号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
  public System.DateTime 日期 {
    get {
      return this._日期;
    }
    set {
      if ((this._日期 != value)) {
        this.SendPropertyChanging();
        this._日期 = value;
        this.SendPropertyChanged("日期");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际付款", DbType="Money")]
  public System.Nullable<decimal> 实际付款 {
    get {
      return this._实际付款;
    }
    set {
      if ((this._实际付款 != value)) {
        this.SendPropertyChanging();
        this._实际付款 = value;
        this.SendPropertyChanged("实际付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大写金额", DbType="NVarChar(50)")]
  public string 大写金额 {
    get {
      return this._大写金额;
    }
    set {
      if ((this._大写金额 != value)) {
        this.SendPropertyChanging();
        this._大写金额 = value;
        this.SendPropertyChanged("大写金额");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.OnInsert, DbType="Int NOT NULL IDENTITY", IsPrimaryKey=true, IsDbGenerated=true)]
  public int ID {
    get {
      return this._ID;
    }
    set {
      if ((this._ID != value)) {
        this.SendPropertyChanging();
        this._ID = value;
        this.SendPropertyChanged("ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
  public System.Nullable<System.DateTime> 签批日期 {
    get {
      return this._签批日期;
    }
    set {
      if ((this._签批日期 != value)) {
        this.SendPropertyChanging();
        this._签批日期 = value;
        this.SendPropertyChanged("签批日期");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
  public System.Nullable<bool> 待签 {
    get {
      return this._待签;
    }
    set {
      if ((this._待签 != value)) {
        this.SendPropertyChanging();
        this._待签 = value;
        this.SendPropertyChanged("待签");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
  public string 待签岗位 {
    get {
      return this._待签岗位;
    }
    set {
      if ((this._待签岗位 != value)) {
        this.SendPropertyChanging();
        this._待签岗位 = value;
        this.SendPropertyChanged("待签岗位");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt NOT NULL")]
  public short zi {
    get {
      return this._zi;
    }
    set {
      if ((this._zi != value)) {
        this.SendPropertyChanging();
        this._zi = value;
        this.SendPropertyChanged("zi");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位简称", DbType="NVarChar(10)")]
  public string 单位简称 {
    get {
      return this._单位简称;
    }
    set {
      if ((this._单位简称 != value)) {
        this.SendPropertyChanging();
        this._单位简称 = value;
        this.SendPropertyChanged("单位简称");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
  public System.Nullable<int> 工程ID {
    get {
      return this._工程ID;
    }
    set {
      if ((this._工程ID != value)) {
        this.SendPropertyChanging();
        this._工程ID = value;
        this.SendPropertyChanged("工程ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程编号", DbType="VarChar(10)")]
  public string 工程编号 {
    get {
      return this._工程编号;
    }
    set {
      if ((this._工程编号 != value)) {
        this.SendPropertyChanging();
        this._工程编号 = value;
        this.SendPropertyChanged("工程编号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方ID", DbType="Int")]
  public System.Nullable<int> 供方ID {
    get {
      return this._供方ID;
    }
    set {
      if ((this._供方ID != value)) {
        this.SendPropertyChanging();
        this._供方ID = value;
        this.SendPropertyChanged("供方ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同ID", DbType="Int")]
  public System.Nullable<int> 合同ID {
    get {
      return this._合同ID;
    }
    set {
      if ((this._合同ID != value)) {
        this.SendPropertyChanging();
        this._合同ID = value;
        this.SendPropertyChanged("合同ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同编号", DbType="VarChar(20)")]
  public string 合同编号 {
    get {
      return this._合同编号;
    }
    set {
      if ((this._合同编号 != value)) {
        this.SendPropertyChanging();
        this._合同编号 = value;
        this.SendPropertyChanged("合同编号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
  public string 类别 {
    get {
      return this._类别;
    }
    set {
      if ((this._类别 != value)) {
        this.SendPropertyChanging();
        this._类别 = value;
        this.SendPropertyChanged("类别");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_主题", DbType="NVarChar(50)")]
  public string 主题 {
    get {
      return this._主题;
    }
    set {
      if ((this._主题 != value)) {
        this.SendPropertyChanging();
        this._主题 = value;
        this.SendPropertyChanged("主题");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方结算", DbType="Money")]
  public System.Nullable<decimal> 供方结算 {
    get {
      return this._供方结算;
    }
    set {
      if ((this._供方结算 != value)) {
        this.SendPropertyChanging();
        this._供方结算 = value;
        this.SendPropertyChanged("供方结算");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方付款", DbType="Money")]
  public System.Nullable<decimal> 供方付款 {
    get {
      return this._供方付款;
    }
    set {
      if ((this._供方付款 != value)) {
        this.SendPropertyChanging();
        this._供方付款 = value;
        this.SendPropertyChanged("供方付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方欠款", DbType="Money")]
  public System.Nullable<decimal> 供方欠款 {
    get {
      return this._供方欠款;
    }
    set {
      if ((this._供方欠款 != value)) {
        this.SendPropertyChanging();
        this._供方欠款 = value;
        this.SendPropertyChanged("供方欠款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同额", DbType="Money")]
  public System.Nullable<decimal> 合同额 {
    get {
      return this._合同额;
    }
    set {
      if ((this._合同额 != value)) {
        this.SendPropertyChanging();
        this._合同额 = value;
        this.SendPropertyChanged("合同额");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同结算", DbType="Money")]
  public System.Nullable<decimal> 合同结算 {
    get {
      return this._合同结算;
    }
    set {
      if ((this._合同结算 != value)) {
        this.SendPropertyChanging();
        this._合同结算 = value;
        this.SendPropertyChanged("合同结算");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同付款", DbType="Money")]
  public System.Nullable<decimal> 合同付款 {
    get {
      return this._合同付款;
    }
    set {
      if ((this._合同付款 != value)) {
        this.SendPropertyChanging();
        this._合同付款 = value;
        this.SendPropertyChanged("合同付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同欠款", DbType="Money")]
  public System.Nullable<decimal> 合同欠款 {
    get {
      return this._合同欠款;
    }
    set {
      if ((this._合同欠款 != value)) {
        this.SendPropertyChanging();
        this._合同欠款 = value;
        this.SendPropertyChanged("合同欠款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划付款", DbType="Money")]
  public System.Nullable<decimal> 计划付款 {
    get {
      return this._计划付款;
    }
    set {
      if ((this._计划付款 != value)) {
        this.SendPropertyChanging();
        this._计划付款 = value;
        this.SendPropertyChanged("计划付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_审批付款", DbType="Money")]
  public System.Nullable<decimal> 审批付款 {
    get {
      return this._审批付款;
    }
    set {
      if ((this._审批付款 != value)) {
        this.SendPropertyChanging();
        this._审批付款 = value;
        this.SendPropertyChanged("审批付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(50)")]
  public string 备注 {
    get {
      return this._备注;
    }
    set {
      if ((this._备注 != value)) {
        this.SendPropertyChanging();
        this._备注 = value;
        this.SendPropertyChanged("备注");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
  public string 分子ID {
    get {
      return this._分子ID;
    }
    set {
      if ((this._分子ID != value)) {
        this.SendPropertyChanging();
        this._分子ID = value;
        this.SendPropertyChanged("分子ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付款方式", DbType="NVarChar(4)")]
  public string 付款方式 {
    get {
      return this._付款方式;
    }
    set {
      if ((this._付款方式 != value)) {
        this.SendPropertyChanging();
        this._付款方式 = value;
        this.SendPropertyChanged("付款方式");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票编号", DbType="VarChar(10)")]
  public string 发票编号 {
    get {
      return this._发票编号;
    }
    set {
      if ((this._发票编号 != value)) {
        this.SendPropertyChanging();
        this._发票编号 = value;
        this.SendPropertyChanged("发票编号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票ID", DbType="Int")]
  public System.Nullable<int> 发票ID {
    get {
      return this._发票ID;
    }
    set {
      if ((this._发票ID != value)) {
        this.SendPropertyChanging();
        this._发票ID = value;
        this.SendPropertyChanged("发票ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方付率", DbType="Money")]
  public System.Nullable<decimal> 供方付率 {
    get {
      return this._供方付率;
    }
    set {
      if ((this._供方付率 != value)) {
        this.SendPropertyChanging();
        this._供方付率 = value;
        this.SendPropertyChanged("供方付率");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结算付率", DbType="Money")]
  public System.Nullable<decimal> 结算付率 {
    get {
      return this._结算付率;
    }
    set {
      if ((this._结算付率 != value)) {
        this.SendPropertyChanging();
        this._结算付率 = value;
        this.SendPropertyChanged("结算付率");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期计划", DbType="Money")]
  public System.Nullable<decimal> 本期计划 {
    get {
      return this._本期计划;
    }
    set {
      if ((this._本期计划 != value)) {
        this.SendPropertyChanging();
        this._本期计划 = value;
        this.SendPropertyChanged("本期计划");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本期付款", DbType="Money")]
  public System.Nullable<decimal> 本期付款 {
    get {
      return this._本期付款;
    }
    set {
      if ((this._本期付款 != value)) {
        this.SendPropertyChanging();
        this._本期付款 = value;
        this.SendPropertyChanged("本期付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发生额", DbType="Money")]
  public System.Nullable<decimal> 发生额 {
    get {
      return this._发生额;
    }
    set {
      if ((this._发生额 != value)) {
        this.SendPropertyChanging();
        this._发生额 = value;
        this.SendPropertyChanged("发生额");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划ID", DbType="Int")]
  public System.Nullable<int> 计划ID {
    get {
      return this._计划ID;
    }
    set {
      if ((this._计划ID != value)) {
        this.SendPropertyChanging();
        this._计划ID = value;
        this.SendPropertyChanged("计划ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划编号", DbType="VarChar(10)")]
  public string 计划编号 {
    get {
      return this._计划编号;
    }
    set {
      if ((this._计划编号 != value)) {
        this.SendPropertyChanging();
        this._计划编号 = value;
        this.SendPropertyChanged("计划编号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_hg", DbType="TinyInt")]
  public System.Nullable<byte> hg {
    get {
      return this._hg;
    }
    set {
      if ((this._hg != value)) {
        this.SendPropertyChanging();
        this._hg = value;
        this.SendPropertyChanged("hg");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
  public string 供方名称 {
    get {
      return this._供方名称;
    }
    set {
      if ((this._供方名称 != value)) {
        this.SendPropertyChanging();
        this._供方名称 = value;
        this.SendPropertyChanged("供方名称");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_科目", DbType="NVarChar(20)")]
  public string 科目 {
    get {
      return this._科目;
    }
    set {
      if ((this._科目 != value)) {
        this.SendPropertyChanging();
        this._科目 = value;
        this.SendPropertyChanged("科目");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_科目ID", DbType="VarChar(20)")]
  public string 科目ID {
    get {
      return this._科目ID;
    }
    set {
      if ((this._科目ID != value)) {
        this.SendPropertyChanging();
        this._科目ID = value;
        this.SendPropertyChanged("科目ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ki", DbType="SmallInt")]
  public System.Nullable<short> ki {
    get {
      return this._ki;
    }
    set {
      if ((this._ki != value)) {
        this.SendPropertyChanging();
        this._ki = value;
        this.SendPropertyChanged("ki");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位ID", DbType="VarChar(20)")]
  public string 部位ID {
    get {
      return this._部位ID;
    }
    set {
      if ((this._部位ID != value)) {
        this.SendPropertyChanging();
        this._部位ID = value;
        this.SendPropertyChanged("部位ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_bi", DbType="Int")]
  public System.Nullable<int> bi {
    get {
      return this._bi;
    }
    set {
      if ((this._bi != value)) {
        this.SendPropertyChanging();
        this._bi = value;
        this.SendPropertyChanged("bi");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
  public string 经办人 {
    get {
      return this._经办人;
    }
    set {
      if ((this._经办人 != value)) {
        this.SendPropertyChanging();
        this._经办人 = value;
        this.SendPropertyChanged("经办人");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
  public string 部门 {
    get {
      return this._部门;
    }
    set {
      if ((this._部门 != value)) {
        this.SendPropertyChanging();
        this._部门 = value;
        this.SendPropertyChanged("部门");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
  public short gz {
    get {
      return this._gz;
    }
    set {
      if ((this._gz != value)) {
        this.SendPropertyChanging();
        this._gz = value;
        this.SendPropertyChanged("gz");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票额", DbType="Money")]
  public System.Nullable<decimal> 发票额 {
    get {
      return this._发票额;
    }
    set {
      if ((this._发票额 != value)) {
        this.SendPropertyChanging();
        this._发票额 = value;
        this.SendPropertyChanged("发票额");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_差额", DbType="Money")]
  public System.Nullable<decimal> 差额 {
    get {
      return this._差额;
    }
    set {
      if ((this._差额 != value)) {
        this.SendPropertyChanging();
        this._差额 = value;
        this.SendPropertyChanged("差额");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_支票号", DbType="VarChar(10)")]
  public string 支票号 {
    get {
      return this._支票号;
    }
    set {
      if ((this._支票号 != value)) {
        this.SendPropertyChanging();
        this._支票号 = value;
        this.SendPropertyChanged("支票号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票日期", DbType="SmallDateTime")]
  public System.Nullable<System.DateTime> 发票日期 {
    get {
      return this._发票日期;
    }
    set {
      if ((this._发票日期 != value)) {
        this.SendPropertyChanging();
        this._发票日期 = value;
        this.SendPropertyChanged("发票日期");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同付率", DbType="Money")]
  public System.Nullable<decimal> 合同付率 {
    get {
      return this._合同付率;
    }
    set {
      if ((this._合同付率 != value)) {
        this.SendPropertyChanging();
        this._合同付率 = value;
        this.SendPropertyChanged("合同付率");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合次", DbType="TinyInt")]
  public System.Nullable<byte> 合次 {
    get {
      return this._合次;
    }
    set {
      if ((this._合次 != value)) {
        this.SendPropertyChanging();
        this._合次 = value;
        this.SendPropertyChanged("合次");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_已结算", DbType="Bit")]
  public System.Nullable<bool> 已结算 {
    get {
      return this._已结算;
    }
    set {
      if ((this._已结算 != value)) {
        this.SendPropertyChanging();
        this._已结算 = value;
        this.SendPropertyChanged("已结算");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_本次付率", DbType="Money")]
  public System.Nullable<decimal> 本次付率 {
    get {
      return this._本次付率;
    }
    set {
      if ((this._本次付率 != value)) {
        this.SendPropertyChanging();
        this._本次付率 = value;
        this.SendPropertyChanged("本次付率");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证ID", DbType="Int")]
  public System.Nullable<int> 凭证ID {
    get {
      return this._凭证ID;
    }
    set {
      if ((this._凭证ID != value)) {
        this.SendPropertyChanging();
        this._凭证ID = value;
        this.SendPropertyChanged("凭证ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证编号", DbType="VarChar(10)")]
  public string 凭证编号 {
    get {
      return this._凭证编号;
    }
    set {
      if ((this._凭证编号 != value)) {
        this.SendPropertyChanging();
        this._凭证编号 = value;
        this.SendPropertyChanged("凭证编号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方审批", DbType="Money")]
  public System.Nullable<decimal> 供方审批 {
    get {
      return this._供方审批;
    }
    set {
      if ((this._供方审批 != value)) {
        this.SendPropertyChanging();
        this._供方审批 = value;
        this.SendPropertyChanged("供方审批");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_开户行", DbType="NVarChar(30)")]
  public string 开户行 {
    get {
      return this._开户行;
    }
    set {
      if ((this._开户行 != value)) {
        this.SendPropertyChanging();
        this._开户行 = value;
        this.SendPropertyChanged("开户行");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_账号", DbType="VarChar(30)")]
  public string 账号 {
    get {
      return this._账号;
    }
    set {
      if ((this._账号 != value)) {
        this.SendPropertyChanging();
        this._账号 = value;
        this.SendPropertyChanged("账号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税号", DbType="VarChar(20)")]
  public string 税号 {
    get {
      return this._税号;
    }
    set {
      if ((this._税号 != value)) {
        this.SendPropertyChanging();
        this._税号 = value;
        this.SendPropertyChanged("税号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
  public System.Nullable<byte> 附件 {
    get {
      return this._附件;
    }
    set {
      if ((this._附件 != value)) {
        this.SendPropertyChanging();
        this._附件 = value;
        this.SendPropertyChanged("附件");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
  public System.Nullable<int> 大小 {
    get {
      return this._大小;
    }
    set {
      if ((this._大小 != value)) {
        this.SendPropertyChanging();
        this._大小 = value;
        this.SendPropertyChanged("大小");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_末次", DbType="Bit")]
  public System.Nullable<bool> 末次 {
    get {
      return this._末次;
    }
    set {
      if ((this._末次 != value)) {
        this.SendPropertyChanging();
        this._末次 = value;
        this.SendPropertyChanged("末次");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税率", DbType="Money")]
  public System.Nullable<decimal> 税率 {
    get {
      return this._税率;
    }
    set {
      if ((this._税率 != value)) {
        this.SendPropertyChanging();
        this._税率 = value;
        this.SendPropertyChanged("税率");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税额", DbType="Money")]
  public System.Nullable<decimal> 税额 {
    get {
      return this._税额;
    }
    set {
      if ((this._税额 != value)) {
        this.SendPropertyChanging();
        this._税额 = value;
        this.SendPropertyChanged("税额");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方经办人", DbType="NVarChar(4)")]
  public string 供方经办人 {
    get {
      return this._供方经办人;
    }
    set {
      if ((this._供方经办人 != value)) {
        this.SendPropertyChanging();
        this._供方经办人 = value;
        this.SendPropertyChanged("供方经办人");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ci", DbType="SmallInt")]
  public System.Nullable<short> ci {
    get {
      return this._ci;
    }
    set {
      if ((this._ci != value)) {
        this.SendPropertyChanging();
        this._ci = value;
        this.SendPropertyChanged("ci");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程收款", DbType="Money")]
  public System.Nullable<decimal> 工程收款 {
    get {
      return this._工程收款;
    }
    set {
      if ((this._工程收款 != value)) {
        this.SendPropertyChanging();
        this._工程收款 = value;
        this.SendPropertyChanged("工程收款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程付款", DbType="Money")]
  public System.Nullable<decimal> 工程付款 {
    get {
      return this._工程付款;
    }
    set {
      if ((this._工程付款 != value)) {
        this.SendPropertyChanging();
        this._工程付款 = value;
        this.SendPropertyChanged("工程付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程可用", DbType="Money")]
  public System.Nullable<decimal> 工程可用 {
    get {
      return this._工程可用;
    }
    set {
      if ((this._工程可用 != value)) {
        this.SendPropertyChanging();
        this._工程可用 = value;
        this.SendPropertyChanged("工程可用");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_进度比", DbType="Money")]
  public System.Nullable<decimal> 进度比 {
    get {
      return this._进度比;
    }
    set {
      if ((this._进度比 != value)) {
        this.SendPropertyChanging();
        this._进度比 = value;
        this.SendPropertyChanged("进度比");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同类别", DbType="NVarChar(10)")]
  public string 合同类别 {
    get {
      return this._合同类别;
    }
    set {
      if ((this._合同类别 != value)) {
        this.SendPropertyChanging();
        this._合同类别 = value;
        this.SendPropertyChanged("合同类别");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合类付率", DbType="Money")]
  public System.Nullable<decimal> 合类付率 {
    get {
      return this._合类付率;
    }
    set {
      if ((this._合类付率 != value)) {
        this.SendPropertyChanging();
        this._合类付率 = value;
        this.SendPropertyChanged("合类付率");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合类变后", DbType="Money")]
  public System.Nullable<decimal> 合类变后 {
    get {
      return this._合类变后;
    }
    set {
      if ((this._合类变后 != value)) {
        this.SendPropertyChanging();
        this._合类变后 = value;
        this.SendPropertyChanged("合类变后");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_显示", DbType="Bit")]
  public System.Nullable<bool> 显示 {
    get {
      return this._显示;
    }
    set {
      if ((this._显示 != value)) {
        this.SendPropertyChanging();
        this._显示 = value;
        this.SendPropertyChanged("显示");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发出", DbType="Bit")]
  public System.Nullable<bool> 发出 {
    get {
      return this._发出;
    }
    set {
      if ((this._发出 != value)) {
        this.SendPropertyChanging();
        this._发出 = value;
        this.SendPropertyChanged("发出");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_生效", DbType="Bit")]
  public System.Nullable<bool> 生效 {
    get {
      return this._生效;
    }
    set {
      if ((this._生效 != value)) {
        this.SendPropertyChanging();
        this._生效 = value;
        this.SendPropertyChanged("生效");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程名称", DbType="NVarChar(64)")]
  public string 工程名称 {
    get {
      return this._工程名称;
    }
    set {
      if ((this._工程名称 != value)) {
        this.SendPropertyChanging();
        this._工程名称 = value;
        this.SendPropertyChanged("工程名称");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部项全称", DbType="NVarChar(200)")]
  public string 部项全称 {
    get {
      return this._部项全称;
    }
    set {
      if ((this._部项全称 != value)) {
        this.SendPropertyChanging();
        this._部项全称 = value;
        this.SendPropertyChanged("部项全称");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位名称", DbType="NVarChar(20)")]
  public string 部位名称 {
    get {
      return this._部位名称;
    }
    set {
      if ((this._部位名称 != value)) {
        this.SendPropertyChanging();
        this._部位名称 = value;
        this.SendPropertyChanged("部位名称");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ZDJB", DbType="TinyInt")]
  public System.Nullable<byte> ZDJB {
    get {
      return this._ZDJB;
    }
    set {
      if ((this._ZDJB != value)) {
        this.SendPropertyChanging();
        this._ZDJB = value;
        this.SendPropertyChanged("ZDJB");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合类付款", DbType="Money")]
  public System.Nullable<decimal> 合类付款 {
    get {
      return this._合类付款;
    }
    set {
      if ((this._合类付款 != value)) {
        this.SendPropertyChanging();
        this._合类付款 = value;
        this.SendPropertyChanged("合类付款");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_细项", DbType="Int")]
  public System.Nullable<int> 细项 {
    get {
      return this._细项;
    }
    set {
      if ((this._细项 != value)) {
        this.SendPropertyChanging();
        this._细项 = value;
        this.SendPropertyChanged("细项");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(50)")]
  public string 名称 {
    get {
      return this._名称;
    }
    set {
      if ((this._名称 != value)) {
        this.SendPropertyChanging();
        this._名称 = value;
        this.SendPropertyChanged("名称");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付款阶段", DbType="NVarChar(4)")]
  public string 付款阶段 {
    get {
      return this._付款阶段;
    }
    set {
      if ((this._付款阶段 != value)) {
        this.SendPropertyChanging();
        this._付款阶段 = value;
        this.SendPropertyChanged("付款阶段");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同约付率", DbType="Money")]
  public System.Nullable<decimal> 合同约付率 {
    get {
      return this._合同约付率;
    }
    set {
      if ((this._合同约付率 != value)) {
        this.SendPropertyChanging();
        this._合同约付率 = value;
        this.SendPropertyChanged("合同约付率");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同付次", DbType="TinyInt")]
  public System.Nullable<byte> 合同付次 {
    get {
      return this._合同付次;
    }
    set {
      if ((this._合同付次 != value)) {
        this.SendPropertyChanging();
        this._合同付次 = value;
        this.SendPropertyChanged("合同付次");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结审单号", DbType="VarChar(10)")]
  public string 结审单号 {
    get {
      return this._结审单号;
    }
    set {
      if ((this._结审单号 != value)) {
        this.SendPropertyChanging();
        this._结审单号 = value;
        this.SendPropertyChanged("结审单号");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结审单ID", DbType="Int")]
  public System.Nullable<int> 结审单ID {
    get {
      return this._结审单ID;
    }
    set {
      if ((this._结审单ID != value)) {
        this.SendPropertyChanging();
        this._结审单ID = value;
        this.SendPropertyChanged("结审单ID");
      }
    }
  }
  
  [global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票张数", DbType="TinyInt")]
  public System.Nullable<byte> 发票张数 {
    get {
      return this._发票张数;
    }
    set {
      if ((this._发票张数 != value)) {
        this.SendPropertyChanging();
        this._发票张数 = value;
        this.SendPropertyChanged("发票张数");
      }
    }
  }
  
  public event PropertyChangingEventHandler PropertyChanging;
  
  public event PropertyChangedEventHandler PropertyChanged;
  
  protected virtual void SendPropertyChanging() {
    if ((this.PropertyChanging != null)) {
      this.PropertyChanging(this, emptyChangingEventArgs);
    }
  }
  
  protected virtual void SendPropertyChanged(String propertyName) {
    if ((this.PropertyChanged != null)) {
      this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }
  }
}
}
