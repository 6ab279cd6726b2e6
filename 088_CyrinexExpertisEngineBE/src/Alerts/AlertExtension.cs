/*
 * Defines the argument bag given to alert extensions and a base implementation of IAlertExtension
 * with neutral defaults. Recipients, TimedMatches and Message return null, MatchesCondition
 * returns true and ExecuteAction does nothing, so a subclass overrides only the hooks it needs.
 */
#pragma warning disable 1591

using System;
using System.Data;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Engine.BE.Alerts
{
  public class AlertExtensionArgs
  {
    public AlertBusiness Alert;
    public DataRowView Match;
    public Guid DatabaseID;
    [Obsolete("El miembro RecordKey se mantiene únicamente por compatibilidad. Utilice el nuevo miembro KeyFilter.")]
    public string RecordKey;
    public IFilter KeyFilter;
    public AlertTrigger Trigger;
    public TableSchema Schema;
    public TokenInfo TokenInfo;
  }

  public abstract class AlertExtensionBase : IAlertExtension
  {
    public virtual string[] Recipients(AlertExtensionArgs args)
    { return null; }

    public virtual bool MatchesCondition(AlertExtensionArgs args)
    { return true; }

    public virtual DataTable TimedMatches(AlertExtensionArgs args)
    { return null; }

    public virtual string Message(AlertExtensionArgs args)
    { return null; }

    public virtual void ExecuteAction(AlertExtensionArgs args)
    { }
  }
}
