/*
 * Runs a two-player Pong game in a fixed 1000 by 500 Small Basic graphics window. _Main sets the
 * sizes, draws two paddles and a ball, then loops forever: it moves the ball by a per-step delta,
 * bounces it off the top and bottom, reverses and speeds it up on paddle hits, and calls resetgame
 * when the ball reaches either side wall. onkeydown moves the paddles. All four methods share the
 * game state through the static fields.
 */
using System;
using Microsoft.SmallBasic.Library;

internal sealed class _SmallBasicProgram {
    private static Primitive height;
    private static Primitive width;
    private static Primitive paddleheight;
    private static Primitive paddlewidth;
    private static Primitive paddleborderwidth;
    private static Primitive ballradius;
    private static Primitive ballx;
    private static Primitive bally;
    private static Primitive balldeltax;
    private static Primitive balldeltay;
    private static Primitive paddleleft;
    private static Primitive paddlelefty;
    private static Primitive paddleleftx;
    private static Primitive paddleright;
    private static Primitive paddlerighty;
    private static Primitive paddlerightx;
    private static Primitive ball;
    /// <summary>
    /// Is 1 after a paddle hit, and blocks any further paddle hit until the main loop clears it.
    /// This stops the ball from reversing again on every step while it is still overlapping a
    /// paddle.
    /// </summary>
    private static Primitive collide;
    /// <summary>
    /// Counts main-loop steps. collisioncounter records the counter value at the last hit, so
    /// collide is cleared 200 steps after that hit.
    /// </summary>
    private static Primitive counter;
    private static Primitive collisioncounter;
    internal static void _Main() {
        Microsoft.SmallBasic.Library.Internal.SmallBasicApplication.BeginProgram();
        height = (Primitive)500d;
        width = (Primitive)1000d;
        paddleheight = (Primitive)100d;
        paddlewidth = (Primitive)27d;
        paddleborderwidth = (Primitive)3d;
        ballradius = (Primitive)26d;
        // Gives the ball's top-left corner, since Shapes.Move positions by that corner: 1000/2 -
        // 26 = 474 and 500/2 - 26 = 224.
        ballx = width / (Primitive)2d - ballradius;
        bally = height / (Primitive)2d - ballradius;
        // GetRandomNumber(10) gives a whole number from 1 to 10, so dividing by 10 gives 0.1 to
        // 1.0 pixels per step.
        balldeltax = Microsoft.SmallBasic.Library.Math.GetRandomNumber((Primitive)10d) / (Primitive)10d;
        balldeltay = Microsoft.SmallBasic.Library.Math.GetRandomNumber((Primitive)10d) / (Primitive)10d;
        // Values below 0.5 are shifted down by 1, which flips the direction and keeps the speed at
        // 0.6 or more: 0.3 becomes -0.7. Values from 0.5 to 1.0 stay positive.
        if (Primitive.ConvertToBoolean((balldeltax < (Primitive)0.5))) {
            balldeltax -= (Primitive)1d;
        }
        if (Primitive.ConvertToBoolean((balldeltay < (Primitive)0.5))) {
            balldeltay -= (Primitive)1d;
        }
        // Pen and brush settings only affect shapes added after them, so they must be set before
        // each AddRectangle or AddEllipse call.
        Microsoft.SmallBasic.Library.GraphicsWindow.PenWidth = paddleborderwidth;
        Microsoft.SmallBasic.Library.GraphicsWindow.PenColor = (Primitive)"#00008B";
        Microsoft.SmallBasic.Library.GraphicsWindow.BrushColor = (Primitive)"#0000FF";
        paddleleft = Microsoft.SmallBasic.Library.Shapes.AddRectangle(paddlewidth, paddleheight);
        // Centres the paddle vertically: 500/2 - 100/2 = 200.
        paddlelefty = height / (Primitive)2d - paddleheight / (Primitive)2d;
        paddleleftx = (Primitive)10d;
        Microsoft.SmallBasic.Library.GraphicsWindow.PenColor = (Primitive)"#8B0000";
        Microsoft.SmallBasic.Library.GraphicsWindow.BrushColor = (Primitive)"#B22222";
        paddleright = Microsoft.SmallBasic.Library.Shapes.AddRectangle(paddlewidth, paddleheight);
        paddlerighty = height / (Primitive)2d - paddleheight / (Primitive)2d;
        // Puts the right paddle flush against the right edge: 1000 - 27 = 973.
        paddlerightx = width - paddlewidth;
        Microsoft.SmallBasic.Library.GraphicsWindow.PenColor = (Primitive)"Peru";
        Microsoft.SmallBasic.Library.GraphicsWindow.BrushColor = (Primitive)"Chocolate";
        // The ellipse is ballradius wide and high (26 by 26). The edge tests below use ballradius
        // as the ball's full size.
        ball = Microsoft.SmallBasic.Library.Shapes.AddEllipse(ballradius, ballradius);
        Microsoft.SmallBasic.Library.Shapes.Move(ball, ballx, bally);
        Microsoft.SmallBasic.Library.GraphicsWindow.PenColor = (Primitive)"Black";
        Microsoft.SmallBasic.Library.GraphicsWindow.PenWidth = (Primitive)5d;
        Microsoft.SmallBasic.Library.GraphicsWindow.Height = height;
        Microsoft.SmallBasic.Library.GraphicsWindow.Width = width;
        Microsoft.SmallBasic.Library.GraphicsWindow.DrawRectangle((Primitive)0d, (Primitive)0d, Microsoft.SmallBasic.Library.GraphicsWindow.Width + (Primitive)10d, Microsoft.SmallBasic.Library.GraphicsWindow.Height + (Primitive)10d);
        Microsoft.SmallBasic.Library.Shapes.Move(paddleleft, paddleleftx, paddlelefty);
        Microsoft.SmallBasic.Library.Shapes.Move(paddleright, paddlerightx, paddlerighty);
        Microsoft.SmallBasic.Library.GraphicsWindow.CanResize = (Primitive)"False";
        Microsoft.SmallBasic.Library.GraphicsWindow.Title = (Primitive)"Pong";
        collide = (Primitive)0d;
        counter = (Primitive)0d;
        collisioncounter = (Primitive)0d;
        while (true) {
            if (!Primitive.ConvertToBoolean((Primitive)1d == (Primitive)1d)) {
                break;
            }
            // Clears the hit lock 200 steps after the last hit. Resetting collisioncounter to 0
            // keeps this test true afterwards, but that only reassigns collide to 0 again.
            if (Primitive.ConvertToBoolean((counter - collisioncounter >= (Primitive)200d))) {
                collide = (Primitive)0d;
                collisioncounter = (Primitive)0d;
            }
            Microsoft.SmallBasic.Library.GraphicsWindow.KeyDown += new Microsoft.SmallBasic.Library.SmallBasicCallback(onkeydown);
            ballx += balldeltax;
            bally += balldeltay;
            // The right wall lies behind the red (right) paddle, so reaching x = 974 or more means
            // red missed.
            if (Primitive.ConvertToBoolean((ballx >= width - ballradius))) {
                balldeltax = -balldeltax;
                Microsoft.SmallBasic.Library.GraphicsWindow.ShowMessage((Primitive)"Red player loses!", (Primitive)"Pong");
                resetgame();
            }
            if (Primitive.ConvertToBoolean((ballx <= (Primitive)0d))) {
                balldeltax = -balldeltax;
                Microsoft.SmallBasic.Library.GraphicsWindow.ShowMessage((Primitive)"Blue player loses!", (Primitive)"Pong");
                resetgame();
            }
            // Top and bottom walls only flip the vertical direction. There is no speed-up and no
            // reset.
            if (Primitive.ConvertToBoolean(Primitive.op_Or((bally <= (Primitive)0d), (bally >= height - ballradius)))) {
                balldeltay = -balldeltay;
            }
            // A right paddle hit needs the ball's left x past 973 - 27 = 946 and its top y
            // strictly inside the paddle's span (paddlerighty to paddlerighty + 100). speedup runs
            // before the sign flip because it grows the magnitude whatever the sign is.
            if (Primitive.ConvertToBoolean(Primitive.op_And(Primitive.op_And((ballx > paddlerightx - paddlewidth), Primitive.op_And((bally > paddlerighty), (bally < paddlerighty + paddleheight))), collide == (Primitive)0d))) {
                speedup();
                balldeltax = -balldeltax;
                collide = (Primitive)1d;
                collisioncounter = counter;
            }
            // Covers the ball's top y exactly matching the paddle's top or bottom edge. In that
            // case both axes reverse.
            if (Primitive.ConvertToBoolean(Primitive.op_And(Primitive.op_And((ballx > paddlerightx - paddlewidth), Primitive.op_Or(bally == paddlerighty, bally == paddlerighty + paddleheight)), collide == (Primitive)0d))) {
                speedup();
                balldeltay = -balldeltay;
                balldeltax = -balldeltax;
                collide = (Primitive)1d;
                collisioncounter = counter;
            }
            // A left paddle hit needs ballx below 10 + 27 = 37, with the same strict vertical span
            // test as the right paddle.
            if (Primitive.ConvertToBoolean(Primitive.op_And(Primitive.op_And((ballx < paddleleftx + paddlewidth), Primitive.op_And((bally > paddlelefty), (bally < paddlelefty + paddleheight))), collide == (Primitive)0d))) {
                speedup();
                balldeltax = -balldeltax;
                collide = (Primitive)1d;
                collisioncounter = counter;
            }
            if (Primitive.ConvertToBoolean(Primitive.op_And(Primitive.op_And((ballx < paddleleftx + paddlewidth), Primitive.op_Or(bally == paddlelefty, bally == paddlelefty + paddleheight)), collide == (Primitive)0d))) {
                speedup();
                balldeltay = -balldeltay;
                balldeltax = -balldeltax;
                collide = (Primitive)1d;
                collisioncounter = counter;
            }
            // Each step waits at least 5 ms, so the 200-step hit lock lasts at least about one
            // second.
            Microsoft.SmallBasic.Library.Program.Delay((Primitive)5d);
            counter += (Primitive)1d;
            // The ball shape is drawn only after all bounce and reset logic has run. Any position
            // change made by resetgame is kept.
            Microsoft.SmallBasic.Library.Shapes.Move(ball, ballx, bally);
        }
        Microsoft.SmallBasic.Library.TextWindow.PauseIfVisible();
        Microsoft.SmallBasic.Library.Internal.SmallBasicApplication.EndProgram();
    }
    /// <summary>
    /// A and Z move the left paddle, and Up and Down move the right paddle, by 24 pixels per key
    /// press. Both paddles are checked on every press, so either player's key works independently.
    /// </summary>
    internal static void onkeydown() {
        // The bounds stop the paddle at y = 8 going up. Starting from 200: ..., 32, 8, and then 8
        // > 14 fails.
        if (Primitive.ConvertToBoolean(Primitive.op_And(Microsoft.SmallBasic.Library.GraphicsWindow.LastKey == (Primitive)"A", (paddlelefty > (Primitive)14d)))) {
            paddlelefty -= (Primitive)24d;
        } else if (Primitive.ConvertToBoolean(Primitive.op_And(Microsoft.SmallBasic.Library.GraphicsWindow.LastKey == (Primitive)"Z", (paddlelefty < height - paddleheight - (Primitive)8d)))) {
            paddlelefty += (Primitive)24d;
        }
        Microsoft.SmallBasic.Library.Shapes.Move(paddleleft, paddleleftx, paddlelefty);
        if (Primitive.ConvertToBoolean(Primitive.op_And(Microsoft.SmallBasic.Library.GraphicsWindow.LastKey == (Primitive)"Up", (paddlerighty > (Primitive)14d)))) {
            paddlerighty -= (Primitive)24d;
        } else if (Primitive.ConvertToBoolean(Primitive.op_And(Microsoft.SmallBasic.Library.GraphicsWindow.LastKey == (Primitive)"Down", (paddlerighty < height - paddleheight - (Primitive)8d)))) {
            paddlerighty += (Primitive)24d;
        }
        Microsoft.SmallBasic.Library.Shapes.Move(paddleright, paddlerightx, paddlerighty);
    }
    /// <summary>
    /// Recentres the ball and both paddles and picks a new random ball direction. It uses the same
    /// values and rules as the start of _Main, so each round starts like the first.
    /// </summary>
    internal static void resetgame() {
        balldeltax = Microsoft.SmallBasic.Library.Math.GetRandomNumber((Primitive)10d) / (Primitive)10d;
        balldeltay = Microsoft.SmallBasic.Library.Math.GetRandomNumber((Primitive)10d) / (Primitive)10d;
        ballx = width / (Primitive)2d - ballradius;
        bally = height / (Primitive)2d - ballradius;
        Microsoft.SmallBasic.Library.Shapes.Move(ball, ballx, bally);
        paddlelefty = height / (Primitive)2d - paddleheight / (Primitive)2d;
        paddleleftx = (Primitive)10d;
        paddlerighty = height / (Primitive)2d - paddleheight / (Primitive)2d;
        paddlerightx = width - paddlewidth;
        Microsoft.SmallBasic.Library.Shapes.Move(paddleleft, paddleleftx, paddlelefty);
        Microsoft.SmallBasic.Library.Shapes.Move(paddleright, paddlerightx, paddlerighty);
        // The same below-0.5 shift as in _Main, applied after the random draw so a new round never
        // starts slower than 0.6 per axis.
        if (Primitive.ConvertToBoolean((balldeltax < (Primitive)0.5))) {
            balldeltax -= (Primitive)1d;
        }
        if (Primitive.ConvertToBoolean((balldeltay < (Primitive)0.5))) {
            balldeltay -= (Primitive)1d;
        }
    }
    /// <summary>
    /// Adds 0.1 to the size of each axis of the velocity and keeps its sign: -0.7 becomes -0.8 and
    /// 0.6 becomes 0.7. The game speeds up with each paddle hit until resetgame draws new values.
    /// </summary>
    internal static void speedup() {
        if (Primitive.ConvertToBoolean((balldeltax < (Primitive)0d))) {
            balldeltax -= (Primitive)0.1;
        } else {
            balldeltax += (Primitive)0.1;
        }
        // Zero counts as positive here, but the starting values are never zero, because they come
        // from the 0.1 to 1.0 range after the shift.
        if (Primitive.ConvertToBoolean((balldeltay < (Primitive)0d))) {
            balldeltay -= (Primitive)0.1;
        } else {
            balldeltay += (Primitive)0.1;
        }
    }
}
