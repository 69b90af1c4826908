/*
 * Implements the meeting-manager interface by forwarding every call, through reflection, to
 * another implementation of that interface held in a public field. Each public method collects its
 * own name, its argument values and their parameter names, and hands them to one private helper.
 * That helper logs a trace line, invokes the method of the same name on the held channel, logs an
 * error and rethrows if the call fails, and logs the result on success. The wrapper then turns the
 * untyped result back into its declared return type. The channel field must be assigned before any
 * method is called.
 */
using Tallerio.MeetingServer.ServiceInterfaces;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.ServiceModel;
using System.ServiceModel.Channels;
using System.Collections;
using System.Xml.Linq; 

namespace Tallerio.Components.CommunicationWrapper
{
    /// <summary>
    /// The class keeps no meeting data of its own; its only instance state is the channel
    /// reference, and every interface member is written to the same forwarding pattern.
    /// </summary>
    public class MeetingManagerFacade : IMeetingManager
    {
        /// <summary>
        /// Every call reaches the remote side through this reference, read at the moment of each
        /// call, so assigning a new channel redirects all later calls. While it is still null, the
        /// reflection call below cannot run an instance method, and that failure goes to the
        /// general error handler, is logged and is rethrown to the caller.
        /// </summary>
        public IMeetingManager MeetingManagerChannel = null;

        /// <summary>
        /// Used when a caller passes no arguments. The shown code only reads these two arrays and
        /// never writes to them, so one static pair serves every instance.
        /// </summary>
        private static object[] argsDefault = new object[0];
        private static string[] namesDefault = new string[0];

        /// <summary>
        /// Central forwarding step shared by all interface members. The order is fixed: log the
        /// call, invoke by name on the channel, log and rethrow any failure, then log the result
        /// and return it unconverted. The name must match a method of the interface, and args and
        /// parameterNames must be in step. Entry i of the names describes entry i of the values,
        /// and both follow the parameter order of that interface method.
        /// </summary>
        private object CallMethodOnChannel(string methodName, object[] args = null, string[] parameterNames = null)
        {
            // A null array of values or names becomes the shared empty array. The no-argument
            // wrappers can therefore call with the name alone, and the length checks below never
            // see null.
            args = args != null ? args : argsDefault;
            parameterNames = parameterNames != null ? parameterNames : namesDefault;

            object returnValue = null;

            // Only the length of args decides whether parameters are logged. A call with empty
            // arrays logs exactly like a call that passed nothing.
            if (args.Count() > 0)
            {
                StringBuilder argsBuilder = new StringBuilder();
                // The loop runs over the values and indexes the names with the same counter. The
                // names array must be at least as long as the values array. A shorter one throws
                // IndexOutOfRangeException here, before the channel is called and outside the
                // error handlers, so no error entry is written.
                for (int paramIndex = 0; paramIndex < args.Count(); paramIndex++)
                {
                    // Each pair becomes one line, and a null value is written as the text null.
                    // For example, ChangeSpeakers("A1", "B2") produces "Name: itemID, Value: A1"
                    // and then "Name: sourceID, Value: B2". A list argument prints only its type
                    // name, such as System.Collections.Generic.List`1[System.Xml.Linq.XElement],
                    // because List<T> does not override ToString.
                    argsBuilder.AppendLine(string.Format("Name: {0}, Value: {1}", parameterNames[paramIndex], args[paramIndex] != null ? args[paramIndex].ToString() : "null"));
                }
                // The trace entry is written before the invocation, so a failing call leaves its
                // trace line followed by an error entry.
                Log.LogMessage("Trace", string.Format("[Method] {0} [Parameters] {1}", methodName, argsBuilder.ToString()));
            }
            else
                Log.LogMessage("Trace", string.Format("[Method] {0}", methodName));

            // The outer try exists so that the exception unwrapped in the inner catch is routed
            // through the typed handlers below. Without the nesting, the handlers would only see
            // the reflection wrapper.
            try
            {
                try
                {
                    // The method is looked up on the interface type, not on the channel's concrete
                    // type, and run against the channel object. Because parameterNames is passed
                    // as the named-parameter list, the default binder matches values to parameters
                    // by name. Each string must therefore equal a parameter name of the interface
                    // method, or the lookup fails. Value-type results come back boxed, and a void
                    // method returns null.
                    returnValue = typeof(IMeetingManager).InvokeMember(
                        methodName,
                        System.Reflection.BindingFlags.InvokeMethod,
                        null,
                        MeetingManagerChannel,
                        args,
                        null,
                        null,
                        parameterNames);
                }
                catch (System.Reflection.TargetInvocationException wrapped)
                {
                    // Reflection wraps what the channel threw. The inner exception is rethrown
                    // with its stack trace, so the handlers below see its real type.
                    if (wrapped.InnerException == null)
                        throw;
                    // Rethrows the exception the channel actually raised, keeping its original
                    // stack trace. A communication failure therefore lands in the
                    // CommunicationException handler rather than in the general one. When there is
                    // no inner exception, the preceding line rethrows the reflection wrapper
                    // itself, which the general handler then logs.
                    System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(wrapped.InnerException).Throw();
                    throw;
                }
            }
            catch (CommunicationException exception)
            {
                // CommunicationException and TimeoutException are unrelated types in the
                // framework, so each needs its own clause. Both must stay above the catch for
                // Exception, which would otherwise take them first.
                Log.LogMessage("Error", string.Format(
                    "A communication exception has occurred while calling {0} on the MeetingServer.\n{1}",
                    methodName,
                    exception));
                // A bare throw rethrows the same exception object with its stack intact. The
                // facade only logs and never turns a failure into a default result, so every
                // caller must expect the channel's exceptions.
                throw;
            }
            catch (TimeoutException exception)
            {
                // Timeouts get their own message text so they can be told apart from other
                // failures in the log. The method name is included to show which remote operation
                // stalled.
                Log.LogMessage("Error", string.Format(
                    "A timeout exception has occurred while calling {0} on the MeetingServer.\n{1}",
                    methodName,
                    exception));
                throw;
            }
            catch (Exception exception)
            {
                // Catches everything else, including reflection lookup failures such as a name
                // mismatch or a null channel. It logs each of them with the full exception text.
                Log.LogMessage("Error", string.Format(
                    "An exception has occurred while calling {0} on the MeetingServer.\n{1}",
                    methodName,
                    exception));
                // Like the other handlers, it rethrows with the original stack. The result-logging
                // and return code below runs only after a successful call.
                throw;
            }

            // A null result, which includes every void method, writes no return-value trace at
            // all.
            if (returnValue != null)
            {
                // A string is itself an enumerable of characters, so it is excluded first.
                // Otherwise a returned text would be logged one character per line.
                var returnIEnumerable = returnValue is string ? null : returnValue as IEnumerable;
                if (returnIEnumerable != null)
                {
                    var returnValueBuilder = new StringBuilder();

                    // Collections are logged one element per line using each element's ToString. A
                    // returned List<XElement>, for example, writes each element's XML on its own
                    // line.
                    foreach (var item in returnIEnumerable)
                        returnValueBuilder.AppendLine(item.ToString());

                    Log.LogMessage("Trace", string.Format("[ReturnValue] {0}", returnValueBuilder.ToString()));
                }
                else
                    Log.LogMessage("Trace", string.Format("[ReturnValue] {0}", returnValue.ToString()));
            }

            // The result leaves as object; each wrapper converts it to its declared type, and the
            // conversion chosen decides what a null or mismatched reply becomes.
            return returnValue;
        }

        // IMeetingManager member callers.
        public void ActivateItem(XElement item, string targetItemID, ItemPlacement position)
        {
            // The running method's own name is the name invoked on the channel. Renaming this
            // wrapper without renaming the interface method breaks the forwarding, and the failure
            // only shows up at run time.
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            // Values are added in the interface's parameter order. Each is paired with the name at
            // the same position in the list built next.
            List<object> argsList = new List<object>();
            argsList.Add(item); 
            argsList.Add(targetItemID); 
            // The ItemPlacement value is boxed; the trace log shows its enum member name through
            // ToString.
            argsList.Add(position); 
            // These strings must spell the interface's parameter names exactly, since the binder
            // matches on them.
            List<string> parameterNames = new List<string>();
            parameterNames.Add("item"); 
            parameterNames.Add("targetItemID"); 
            parameterNames.Add("position"); 
            // The method is void on the channel, so the returned null is discarded.
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// The whole list travels as one argument. It is logged only by its type name, not item by
        /// item.
        /// </summary>
        public void AddAttendees(List<XElement> attendees)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(attendees); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("attendees"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// Sends the speaker and item pair in the same order and with the same names as the
        /// interface declares them.
        /// </summary>
        public void AddSpeaker(XElement speaker, XElement item)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(speaker); 
            argsList.Add(item); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("speaker"); 
            parameterNames.Add("item"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// Same two-argument shape as AddSpeaker, forwarded under this method's own name.
        /// </summary>
        public void CallSpeaker(XElement speaker, XElement item)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(speaker); 
            argsList.Add(item); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("speaker"); 
            parameterNames.Add("item"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// Forwards a single XML element; its content appears in the trace through
        /// XElement.ToString.
        /// </summary>
        public void CastRollCall(XElement rollCall)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(rollCall); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("rollCall"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        public void CastVote(XElement vote)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(vote); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("vote"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// With no arrays passed, the helper substitutes the shared empty arrays and logs only the
        /// method name.
        /// </summary>
        public void ChangeVote()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        public void ClearCalledSpeaker()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        public void ClearUnresolvedMotions()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        /// <summary>
        /// No arguments and no result, so the only log entries are the trace line and, on failure,
        /// the error entry.
        /// </summary>
        public void CloseAllMeetings()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        /// <summary>
        /// Both values are plain strings and are logged verbatim; a null string is written as null.
        /// </summary>
        public void ChangeSpeakers(string itemID, string sourceID)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(itemID); 
            argsList.Add(sourceID); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("itemID"); 
            parameterNames.Add("sourceID"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// Forwards the item element together with the client identifier, in that order.
        /// </summary>
        public void DeactivateItem(XElement item, string clientID)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(item); 
            argsList.Add(clientID); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("item"); 
            parameterNames.Add("clientID"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// Single-argument removal request; nothing is returned.
        /// </summary>
        public void DeleteItemInAgenda(XElement item)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(item); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("item"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        public void DeleteItemInMinutes(XElement item)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            List<object> argsList = new List<object>();
            argsList.Add(item); 
            List<string> parameterNames = new List<string>();
            parameterNames.Add("item"); 
            CallMethodOnChannel(methodName, argsList.ToArray(), parameterNames.ToArray()); 
        }
        /// <summary>
        /// The as cast gives null both when the channel returns null and when it returns something
        /// that is not an XElement. Callers cannot tell those two cases apart.
        /// </summary>
        public XElement GetAgenda()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public XElement GetCalledSpeaker()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        /// <summary>
        /// Builds its arrays with initializers instead of lists; the values and names reach the
        /// helper in the same form as in the other wrappers.
        /// </summary>
        public string GetConfigurationProfile(string documentID)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var args = new object[]
            {
                documentID
            };
            var paramNames = new string[]
            {
                "documentID"
            };
            return CallMethodOnChannel(methodName, args, paramNames) as string;
        }
        /// <summary>
        /// The list is logged element by element. The as cast returns null if the channel hands
        /// back any collection type other than List&lt;string&gt;.
        /// </summary>
        public List<string> GetConfigurationProfileNames()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<string>;
        }
        public XElement GetCurrentMotion()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public XElement GetCurrentRollCall()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public XElement GetCurrentVote()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public string GetEncoderBroadcastUrl()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as string;
        }
        public XElement GetLMConfigurationProfile(string profileFileName)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(profileFileName);
            var paramNames = new List<string>();
            paramNames.Add("profileFileName");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as XElement;
        }
        public List<XElement> GetLoadedMeetingList()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        public List<XElement> GetMeetingList()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// Convert.ToInt32 turns a null result into 0. A missing reply is therefore
        /// indistinguishable from state 0, while a non-numeric result throws.
        /// </summary>
        public int GetMeetingState()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return Convert.ToInt32(CallMethodOnChannel(methodName));
        }
        public XElement GetMinutes()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        /// <summary>
        /// Passes the item type as its only argument and returns the element, or null.
        /// </summary>
        public XElement GetMostRecentItem(string itemType)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(itemType);
            var paramNames = new List<string>();
            paramNames.Add("itemType");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as XElement;
        }
        public List<string> GetMotionActionsList()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<string>;
        }
        /// <summary>
        /// Same shape as GetMostRecentItem, forwarded under this method's own name.
        /// </summary>
        public XElement GetNewItem(string itemType)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(itemType);
            var paramNames = new List<string>();
            paramNames.Add("itemType");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as XElement;
        }
        public XElement GetOTFMotion()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public List<XElement> GetPersistedSpeakerList()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// The result is converted to text and parsed back. A returned TimeSpan of 5 minutes 30
        /// seconds prints as 00:05:30, which TimeSpan.Parse reads back as the same value. A null
        /// result has no ToString to call, so it throws NullReferenceException here instead of
        /// returning a default.
        /// </summary>
        public TimeSpan GetRemainingDuration()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return TimeSpan.Parse(CallMethodOnChannel(methodName).ToString());
        }
        public XElement GetSelectedAgenda()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public string GetSiteID()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as string;
        }
        /// <summary>
        /// Each DateTime in the returned list is written on its own trace line. A different
        /// collection type yields null.
        /// </summary>
        public List<DateTime> GetSpeakerStartTime()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<DateTime>;
        }
        public XElement GetStatus()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public string GetUntimedSpeakerType()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as string;
        }
        public List<XElement> GetUserList()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        public List<XElement> GetAttendeeList()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// Convert.ToBoolean maps a null result to false, so the caller sees false both for a
        /// refusal and for an empty reply.
        /// </summary>
        public bool IsMotionStartAllowed()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return Convert.ToBoolean(CallMethodOnChannel(methodName));
        }
        /// <summary>
        /// The single argument is an XML element even though its name reads like an identifier; it
        /// is forwarded unchanged.
        /// </summary>
        public void LoadNewMeeting(XElement meetingID)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(meetingID);
            var paramNames = new List<string>();
            paramNames.Add("meetingID");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Three strings go in the order clientID, personID, applicationName. The result is
        /// converted as in IsMotionStartAllowed.
        /// </summary>
        public bool LoginUserFromApplication(string clientID, string personID, string applicationName)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(clientID);
            argsList.Add(personID);
            argsList.Add(applicationName);
            var paramNames = new List<string>();
            paramNames.Add("clientID");
            paramNames.Add("personID");
            paramNames.Add("applicationName");
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        /// <summary>
        /// Two-argument form of the login call. Its boolean result likewise reads false on a null
        /// reply.
        /// </summary>
        public bool LoginUser(string clientID, string personID)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(clientID);
            argsList.Add(personID);
            var paramNames = new List<string>();
            paramNames.Add("clientID");
            paramNames.Add("personID");
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        /// <summary>
        /// Returns the channel's boolean, or false on null; a failure still surfaces as an
        /// exception, not as false.
        /// </summary>
        public bool LogoutUser(string personID)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(personID);
            var paramNames = new List<string>();
            paramNames.Add("personID");
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        public void PauseMeeting()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        /// <summary>
        /// Forwards the element and client identifier and returns the channel's element, or null.
        /// </summary>
        public XElement PreactivateItem(XElement item, string clientID)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(item);
            argsList.Add(clientID);
            var paramNames = new List<string>();
            paramNames.Add("item");
            paramNames.Add("clientID");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as XElement;
        }
        /// <summary>
        /// A broken channel does not yield false here: the helper logs and rethrows the failure.
        /// False comes back only when the channel itself answers false or null.
        /// </summary>
        public bool ProbeChannel()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return Convert.ToBoolean(CallMethodOnChannel(methodName));
        }
        public void RemoveAllSpeakers(XElement item)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(item);
            var paramNames = new List<string>();
            paramNames.Add("item");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Counterpart of AddAttendees, with the same single-list argument.
        /// </summary>
        public void RemoveAttendees(List<XElement> attendees)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(attendees);
            var paramNames = new List<string>();
            paramNames.Add("attendees");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public void RemoveSpeaker(XElement speaker, XElement item)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(speaker);
            argsList.Add(item);
            var paramNames = new List<string>();
            paramNames.Add("speaker");
            paramNames.Add("item");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// The list goes first and the item second, matching the parameter names given.
        /// </summary>
        public void UpdateSpeakerList(List<XElement> speakerList, XElement item)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(speakerList);
            argsList.Add(item);
            var paramNames = new List<string>();
            paramNames.Add("speakerList");
            paramNames.Add("item");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public void RoundComplete()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        /// <summary>
        /// Two string arguments, documentID then profileName, in that order.
        /// </summary>
        public void SetConfigurationProfile(string documentID, string profileName)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(documentID);
            argsList.Add(profileName);
            var paramNames = new List<string>();
            paramNames.Add("documentID");
            paramNames.Add("profileName");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public void StartCalledSpeakerTimer()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        public void StartMeeting()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        public void StopCalledSpeakerTimer()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        public void StopMeeting()
        {
            CallMethodOnChannel(System.Reflection.MethodBase.GetCurrentMethod().Name);
        }
        /// <summary>
        /// The parameter name keeps its lowercase d in "Id". The string must match the interface's
        /// spelling exactly, or the named binding fails.
        /// </summary>
        public void UnloadMeeting(string agendaTemplateId)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(agendaTemplateId);
            var paramNames = new List<string>();
            paramNames.Add("agendaTemplateId");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public void UpdateAttendee(XElement attendee)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(attendee);
            var paramNames = new List<string>();
            paramNames.Add("attendee");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// TimeSpan values are boxed and logged in their standard text form, such as 00:01:00 for
        /// one minute.
        /// </summary>
        public void UpdateCalledSpeakerDuration(TimeSpan duration)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(duration);
            var paramNames = new List<string>();
            paramNames.Add("duration");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Forwarded like UpdateCalledSpeakerDuration, but under the parameter name
        /// durationIncrement.
        /// </summary>
        public void UpdateDuration(TimeSpan durationIncrement)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(durationIncrement);
            var paramNames = new List<string>();
            paramNames.Add("durationIncrement");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Same three-argument pattern as ActivateItem, with the ItemPlacement value boxed and
        /// logged by name.
        /// </summary>
        public void UpdateItemInAgenda(XElement item, string targetItemID, ItemPlacement position)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(item);
            argsList.Add(targetItemID);
            argsList.Add(position);
            var paramNames = new List<string>();
            paramNames.Add("item");
            paramNames.Add("targetItemID");
            paramNames.Add("position");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Mirrors UpdateItemInAgenda for the minutes, with identical argument order and names.
        /// </summary>
        public void UpdateItemInMinutes(XElement item, string targetItemID, ItemPlacement position)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(item);
            argsList.Add(targetItemID);
            argsList.Add(position);
            var paramNames = new List<string>();
            paramNames.Add("item");
            paramNames.Add("targetItemID");
            paramNames.Add("position");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public void UpdateMotion(XElement motion)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(motion);
            var paramNames = new List<string>();
            paramNames.Add("motion");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// The integer is boxed and logged as a decimal number; its meaning is defined by the
        /// channel side.
        /// </summary>
        public void UpdateMotionState(int state)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(state);
            var paramNames = new List<string>();
            paramNames.Add("state");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Same single-integer pattern as UpdateMotionState.
        /// </summary>
        public void UpdateRollCallState(int state)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(state);
            var paramNames = new List<string>();
            paramNames.Add("state");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Same single-integer pattern as UpdateMotionState.
        /// </summary>
        public void UpdateVoteState(int state)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(state);
            var paramNames = new List<string>();
            paramNames.Add("state");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public void UpdateVoteDisplayName(XElement motion)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(motion);
            var paramNames = new List<string>();
            paramNames.Add("motion");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Unlike GetMeetingState, this uses a direct cast. A null result throws
        /// NullReferenceException, and a boxed value that is not exactly an int throws
        /// InvalidCastException; neither goes through the error log, because both happen after the
        /// helper returns.
        /// </summary>
        public int GetMaxReceivedMessageSize(string bindingAddress, string bindingContractName)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(bindingAddress);
            argsList.Add(bindingContractName);
            var paramNames = new List<string>();
            paramNames.Add("bindingAddress");
            paramNames.Add("bindingContractName");
            return (int)CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Sends the whole dictionary as one element; the trace shows its full XML.
        /// </summary>
        public void UpdateDictionary(XElement dictionary)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(dictionary);
            var paramNames = new List<string>();
            paramNames.Add("dictionary");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public XElement GetDictionary()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        /// <summary>
        /// Single string argument; nothing is returned.
        /// </summary>
        public void AddWord(string word)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(word);
            var paramNames = new List<string>();
            paramNames.Add("word");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public XElement GetPreliminaryVoteItem()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        public string GetEncoderFriendlyName()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as string;
        }
        /// <summary>
        /// Both values are strings, passed as itemID then status.
        /// </summary>
        public void ToggleConsentItem(string itemID, string status)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(itemID);
            argsList.Add(status);
            var paramNames = new List<string>();
            paramNames.Add("itemID");
            paramNames.Add("status");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Four arguments in the order list, header ID, motion, vote. The list is logged only by
        /// its type name, while the two elements are logged as XML.
        /// </summary>
        public void RecordBlockVote(List<string> blockItemIDs, string blockHeaderItemID, XElement motion, XElement vote)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(blockItemIDs);
            argsList.Add(blockHeaderItemID);
            argsList.Add(motion);
            argsList.Add(vote);
            var paramNames = new List<string>();
            paramNames.Add("blockItemIDs");
            paramNames.Add("blockHeaderItemID");
            paramNames.Add("motion");
            paramNames.Add("vote");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// The template index is boxed like any value-type argument and paired with the name
        /// templateIndex.
        /// </summary>
        public void StoreVoteAsTemplate(XElement vote, int templateIndex)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(vote);
            argsList.Add(templateIndex);
            var paramNames = new List<string>();
            paramNames.Add("vote");
            paramNames.Add("templateIndex");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Same shape as StoreVoteAsTemplate, with the agenda item in first position.
        /// </summary>
        public void ApplyVoteTemplate(XElement agendaItem, int templateIndex)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(agendaItem);
            argsList.Add(templateIndex);
            var paramNames = new List<string>();
            paramNames.Add("agendaItem");
            paramNames.Add("templateIndex");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// The empty lists become empty arrays, which take the same no-parameter path as passing
        /// nothing. The result is converted as in IsMotionStartAllowed.
        /// </summary>
        public bool GetFinalizeWithDelayEnabled()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            var paramNames = new List<string>();
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        public List<XElement> GetMinutesDescriptors()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// Returns the channel's string, or null when the reply is null or not a string.
        /// </summary>
        public string SaveMinutesManual(XElement minutesDescriptor)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(minutesDescriptor);
            var paramNames = new List<string>();
            paramNames.Add("minutesDescriptor");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as string;
        }
        public List<XElement> GetMeetingListFromMema()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// Sends a list of strings and expects a list of strings back. Only the returned list is
        /// logged element by element.
        /// </summary>
        public List<string> GetAgendaTemplatesFromMeMa(List<string> agendaDescriptors)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(agendaDescriptors);
            var paramNames = new List<string>();
            paramNames.Add("agendaDescriptors");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as List<string>;
        }
        public List<XElement> GetArchivesToBeUploaded()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        public List<XElement> GetUnlinkedArchivesToBeUploaded()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// Single list argument; as with the other list arguments, the trace shows only the type
        /// name.
        /// </summary>
        public void UploadArchives(List<XElement> archivesToUpload)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(archivesToUpload);
            var paramNames = new List<string>();
            paramNames.Add("archivesToUpload");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        public List<XElement> GetMobileEncodingProfiles()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// Two elements go out and a string comes back, or null.
        /// </summary>
        public string SetMobileEncodingProfile(XElement archiveProfile, XElement audioVideoDevice)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(archiveProfile);
            argsList.Add(audioVideoDevice);
            var paramNames = new List<string>();
            paramNames.Add("archiveProfile");
            paramNames.Add("audioVideoDevice");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as string;
        }
        /// <summary>
        /// The Guid is boxed and logged in its default hyphenated form; the folder number is logged
        /// as a decimal. The result maps null to false.
        /// </summary>
        public bool LinkEventToEmptyMeeting(string agendaUploadDescriptor, Guid eventGuid, string eventName, int archiveFolderId)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(agendaUploadDescriptor);
            argsList.Add(eventGuid);
            argsList.Add(eventName);
            argsList.Add(archiveFolderId);
            var paramNames = new List<string>();
            paramNames.Add("agendaUploadDescriptor");
            paramNames.Add("eventGuid");
            paramNames.Add("eventName");
            paramNames.Add("archiveFolderId");
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        /// <summary>
        /// Same pattern as LinkEventToEmptyMeeting without the event name, so three values and
        /// three names.
        /// </summary>
        public bool LinkEventToEmptyArchiveupload(string archiveDescriptor, Guid eventGuid, int archiveFolderId)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(archiveDescriptor);
            argsList.Add(eventGuid);
            argsList.Add(archiveFolderId);
            var paramNames = new List<string>();
            paramNames.Add("archiveDescriptor");
            paramNames.Add("eventGuid");
            paramNames.Add("archiveFolderId");
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        /// <summary>
        /// Three-argument link call, converted to bool the same way.
        /// </summary>
        public bool LinkEventToEmptyMinutes(string minutesDescriptor, Guid eventGuid, int archiveFolderId)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(minutesDescriptor);
            argsList.Add(eventGuid);
            argsList.Add(archiveFolderId);
            var paramNames = new List<string>();
            paramNames.Add("minutesDescriptor");
            paramNames.Add("eventGuid");
            paramNames.Add("archiveFolderId");
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        /// <summary>
        /// Three-argument link call, converted to bool the same way.
        /// </summary>
        public bool LinkEventToEmptyHistory(string historyDescriptor, Guid eventGuid, int archiveFolderId)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(historyDescriptor);
            argsList.Add(eventGuid);
            argsList.Add(archiveFolderId);
            var paramNames = new List<string>();
            paramNames.Add("historyDescriptor");
            paramNames.Add("eventGuid");
            paramNames.Add("archiveFolderId");
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        /// <summary>
        /// Returns the channel's element for the given name, or null.
        /// </summary>
        public XElement GetEmptyAgendaBaseTemplate(string agendaName)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(agendaName);
            var paramNames = new List<string>();
            paramNames.Add("agendaName");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as XElement;
        }
        /// <summary>
        /// No arguments and no result, so only the method name is traced.
        /// </summary>
        public void StartBandwidthTest()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            CallMethodOnChannel(methodName);
        }
        public XElement GetBandwidthTestResult()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as XElement;
        }
        /// <summary>
        /// Uses explicit empty lists like GetFinalizeWithDelayEnabled, which the helper treats the
        /// same as no arguments.
        /// </summary>
        public bool GetMobileEncoderEnabled()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            var paramNames = new List<string>();
            return Convert.ToBoolean(CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()));
        }
        /// <summary>
        /// Empty arrays lead to the same name-only trace line as the parameterless wrappers.
        /// </summary>
        public void CancelUploadArchives()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            var paramNames = new List<string>();
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Single filename argument; nothing is returned.
        /// </summary>
        public void CancelUploadArchive(string archiveFilename)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(archiveFilename);
            var paramNames = new List<string>();
            paramNames.Add("archiveFilename");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Each returned device element is written on its own trace line.
        /// </summary>
        public List<XElement> GetAudioDevices()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        public List<XElement> GetVideoDevices()
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            return CallMethodOnChannel(methodName) as List<XElement>;
        }
        /// <summary>
        /// Two strings go out, audioDevice then videoDevice. The returned list is logged per
        /// element and yields null if its type differs.
        /// </summary>
        public List<string> SetAudioAndVideoDevices(string audioDevice, string videoDevice)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(audioDevice);
            argsList.Add(videoDevice);
            var paramNames = new List<string>();
            paramNames.Add("audioDevice");
            paramNames.Add("videoDevice");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as List<string>;
        }
        /// <summary>
        /// Sends the list of descriptor elements as one argument; nothing is returned.
        /// </summary>
        public void PurgeAgendaTemplates(List<XElement> agendaDescriptors)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(agendaDescriptors);
            var paramNames = new List<string>();
            paramNames.Add("agendaDescriptors");
            CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray());
        }
        /// <summary>
        /// Returns the channel's string for the named profile, or null when the reply is null or
        /// not a string.
        /// </summary>
        public string StartPreviewEncoder(string encoderProfileName)
        {
            var methodName = System.Reflection.MethodBase.GetCurrentMethod().Name;
            var argsList = new List<object>();
            argsList.Add(encoderProfileName);
            var paramNames = new List<string>();
            paramNames.Add("encoderProfileName");
            return CallMethodOnChannel(methodName, argsList.ToArray(), paramNames.ToArray()) as string;
        }
    }
}
